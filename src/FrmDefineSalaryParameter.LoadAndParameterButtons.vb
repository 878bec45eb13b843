' Drives the salary-parameter definition form: it loads the parameter, occupational-group and
' relation data, applies per-button permissions, and switches the parameter panel between a
' browsing state and an editing state. New and Edit set ParameterTypeInsert and str_name and
' unlock the inputs through ParameterActivityBtn(True). Save checks the name and field
' combinations, then calls ParameterActivityWithDataBase with a quoted action word and locks the
' panel again. On load, empty tables make the default-insert buttons visible, and a
' Define_listMaliat table that does not hold exactly six rows is rewritten inside a transaction.
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmDefineSalaryParameter
    Inherits System.Windows.Forms.Form

    Friend WithEvents Cln_ActiveParametr As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_ActiveDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Any key typed while a radio button is checked opens a picker instead of editing the box.
    ''' e.Handled keeps the character out of TxtSubSystem, and the same character seeds the picker's
    ''' search box.
    ''' </summary>
    Private Sub TxtSubSystem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSubSystem.KeyPress
        If RdBtnEzafat.Checked = True Then
            e.Handled = True
            Dim Charge_List_frm As Charge_List = New Charge_List()
            Charge_List_frm.TxtSearch.Text = e.KeyChar
            Charge_List_frm.BtnNewP.Enabled = True
            Charge_List_frm.ShowDialog()

            ' After the modal picker closes, the shared Tmp_Namkala and IdKala are read. A
            ' non-empty Tmp_Namkala fills both the name box and its id box; an empty one leaves
            ' them unchanged.
            If Tmp_Namkala <> "" Then
                TxtSubSystem.Text = Tmp_Namkala
                TxtIdSubSystem.Text = CStr(IdKala)
            End If
        End If

        ' Same flow as above, but RdBtnKosorat opens Daramad_List instead of Charge_List.
        If RdBtnKosorat.Checked = True Then
            e.Handled = True
            Dim Daramad_List_frm As Daramad_List = New Daramad_List()
            Daramad_List_frm.TxtSearch.Text = e.KeyChar
            Daramad_List_frm.BtnNewP.Enabled = True
            Daramad_List_frm.ShowDialog()

            If Tmp_Namkala <> "" Then
                TxtSubSystem.Text = Tmp_Namkala
                TxtIdSubSystem.Text = CStr(IdKala)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure: empty name, duplicate name, a missing
    ''' linked item, the deduction/insurance conflict, then the formula-code rule. Only when all
    ''' pass does the data call run.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        If String.IsNullOrEmpty(TxtPameter.Text.Trim) = True Then
            MessageBox.Show("نام پارامتر حقوقی را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtPameter.Focus()
            Exit Sub
        Else
            ' ParameterTypeInsert is 0 after BtnNew and 1 after BtnEdit. The edit check lets a row
            ' keep its own name, while the add check rejects any existing match.
            If ParameterTypeInsert = 0 Then
                Dim Result As Boolean = AreYouAddP(TxtPameter.Text)
                If Result = False Then
                    MessageBox.Show("نام پارامتر تکراری است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtPameter.Focus()
                    Exit Sub
                End If
            Else
                Dim EditResult As Boolean = AreYouEditP(TxtPameter.Text)
                If EditResult = False Then
                    MessageBox.Show("نام پارامتر تکراری است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtPameter.Focus()
                    Exit Sub
                End If
            End If

            ' ChkMainParametr.Enabled is true only while ParameterActivityBtn(True) is in effect,
            ' so these rules apply to the form's editing state. And does not short-circuit, so
            ' every operand is evaluated.
            If ChkMainParametr.Enabled = True And ChkMainParametr.Checked = True And String.IsNullOrEmpty(TxtSubSystem.Text.Trim) = True Then
                MessageBox.Show("لطفا هزینه و درآمد مرتبط با پارامتر حقوقی  را انتخاب کنید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtSubSystem.Focus()

            ElseIf ChkMainParametr.Enabled = True And ChkMainParametr.Checked = True And RdBtnKosorat.Checked = True And ChkCovered_Bimeh.Checked = True Then
                MessageBox.Show("کسورات شامل بیمه نمی باشد لطفا تیک مشمول بیمه را بردارید یا پارامتر را به صورت اضافات تعریف کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtPameter.Focus()

            Else
                If ChkMainParametr.Enabled = True And ChkMainParametr.Checked = True And ChkCovered_maliat.Checked = True And ChkFormula.Checked = True Then
                    ' When the main, tax-covered and formula boxes are all checked, a formula code
                    ' of 6 stops the save.
                    If CLng(TxtCodeFormula.Text.Trim) = 6 Then
                        MessageBox.Show(" مالیات نمیتواند خود شامل پارامتر مالیاتی شود لطفا تیک مشمول مالیات را بردارید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ChkCovered_maliat.Focus()
                        Exit Sub
                    End If
                End If

                Dim FormulaId As Long
                ' Yields the typed formula code when the formula box is enabled and checked,
                ' otherwise 0. For example, a checked box with code 9 gives 9, and an unchecked
                ' box gives 0.
                FormulaId = CLng(IIf(ChkFormula.Enabled = True And ChkFormula.Checked = True, CLng(TxtCodeFormula.Text.Trim), 0))

                ' ParameterTypeInsert 0 sends "'Insert'" and any other value sends "'Update'". The
                ' following "'Select'" reloads the grid, and ParameterActivityBtn(False) then
                ' returns the panel to browsing.
                ParameterActivityWithDataBase(IIf(ParameterTypeInsert = 0, "'Insert'", "'Update'"))
                ParameterActivityWithDataBase("'Select'")
                ParameterActivityBtn(False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when no row carries the name, or when the first matching row's trimmed name
    ''' equals str_name, which BtnEdit_Click captured before editing.
    ''' </summary>
    Private Function AreYouEditP(ByVal nam As String) As Boolean

        Dim Str_query As String = "select parameterName from SalaryParameter WHERE parameterName=@nam"
        Dim dt_Acces As New DataSet
        Dim da_Acces As New SqlClient.SqlDataAdapter
        dt_Acces.Clear()
        If da_Acces IsNot Nothing Then da_Acces.Dispose()
        da_Acces = New System.Data.SqlClient.SqlDataAdapter(Str_query, DataSource)
        ' The name goes in as a parameter rather than being joined into the SQL text. Fill opens
        ' and closes the adapter's connection itself.
        da_Acces.SelectCommand.Parameters.AddWithValue("@nam", nam)
        da_Acces.Fill(dt_Acces, "SalaryParameter")


        If dt_Acces.Tables("SalaryParameter").Rows.Count < 1 Then
            Return True
        Else

            ' Saving is allowed only when the row the database matched is the name the row had
            ' when editing began (str_name). This
            ' way a row can keep its own name. Any other existing row with that name blocks the
            ' save.
            If dt_Acces.Tables("SalaryParameter").Rows(0).Item("parameterName").ToString.Trim = str_name Then
                Return True
            Else
                Return False

            End If
        End If
    End Function

    ''' <summary>
    ''' Returns True only when no SalaryParameter row has exactly this name. It is used for inserts,
    ''' where any match counts as a duplicate.
    ''' </summary>
    Private Function AreYouAddP(ByVal nam As String) As Boolean

        Dim Str_query As String = "select parameterName from SalaryParameter WHERE parameterName=@nam"
        Dim dt_Acces As New DataSet
        Dim da_Acces As New SqlClient.SqlDataAdapter
        dt_Acces.Clear()
        If da_Acces IsNot Nothing Then da_Acces.Dispose()
        da_Acces = New System.Data.SqlClient.SqlDataAdapter(Str_query, DataSource)
        da_Acces.SelectCommand.Parameters.AddWithValue("@nam", nam)
        da_Acces.Fill(dt_Acces, "SalaryParameter")

        If dt_Acces.Tables("SalaryParameter").Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' True enters editing: the grid and the New, Edit, Delete and Priority buttons lock, and the
    ''' input controls unlock. False does the reverse.
    ''' </summary>
    Private Sub ParameterActivityBtn(ByVal St As Boolean)
        BtnNew.Enabled = Not St
        BtnEdit.Enabled = Not St
        BtnCancel.Enabled = St
        BtnSave.Enabled = St
        BtnDelete.Enabled = Not St
        DGVParameter.Enabled = Not St
        BtnPriority.Enabled = Not St
        TxtPameter.Enabled = St
        TxtSubSystem.Enabled = St
        TxtRefrence.Enabled = St
        RdBtnEzafat.Enabled = St
        RdBtnKosorat.Enabled = St
        ChkMainParametr.Enabled = St
        ChkFormula.Enabled = St
        CmbType.Enabled = St
        ChkCovered_Bimeh.Enabled = St
        ChkCovered_maliat.Enabled = St

        ' This must run after ChkFormula.Enabled is set above, because BtnFormula is enabled only
        ' for a box that is both enabled and checked. In the browsing state it is therefore always
        ' disabled.
        If ChkFormula.Enabled = True And ChkFormula.Checked = True Then
            BtnFormula.Enabled = True
        Else
            BtnFormula.Enabled = False
        End If

        chkActiveParametr.Enabled = St
        ChkTime.Enabled = St

        ' Same dependency for the date pickers: they follow ChkTime only after ChkTime.Enabled has
        ' been set just above.
        If ChkTime.Enabled = True And ChkTime.Checked = True Then
            Me.FarsiDate1.Enabled = True
            Me.FarsiDate2.Enabled = True
        Else
            Me.FarsiDate1.Enabled = False
            Me.FarsiDate2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same on/off pattern as ParameterActivityBtn, applied to the occupational-group buttons and
    ''' TxtGroup.
    ''' </summary>
    Private Sub GroupActivityBtn(ByVal St As Boolean)
        BtnNewGroup.Enabled = Not St
        BtnEditGroup.Enabled = Not St
        BtnCancelGroup.Enabled = St
        BtnSaveGroup.Enabled = St
        BtnDeleteGroup.Enabled = Not St
        TxtGroup.Enabled = St
    End Sub

    Private Sub SetLblText(ByVal St As Boolean)
        ' True picks the caption used when RdBtnEzafat is checked, and False the one used with
        ' RdBtnKosorat, as the two CheckedChanged handlers show.
        LblSubSystem.Text = IIf(St = True, "هزینه", "درآمد")
    End Sub

    ''' <summary>
    ''' Both panels are locked first. SetButton then runs after them, so the permission flags have
    ''' the last word on the initial state of the New, Edit and Delete buttons.
    ''' </summary>
    Private Sub FrmSalaryParameter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ParameterActivityBtn(False)
        GroupActivityBtn(False)
        SetLblText(True)
        ParameterActivityWithDataBase("'Select'")
        OccupationalGroupActivityWithDataBase("'Select'")
        ParameterRGActWithDB("'Select'")
        PersonnelRGActWithDB("'Select'")
        SetButton()
        ' Each count check also returns False when the query throws, so a failed query shows the
        ' default-insert button just as an empty table does.
        If Chk_CountParametrSalary() = False Then
            BtnInsertDefault.Visible = True
            BtnInsertDefault.Enabled = True
        End If
        If Chk_CountGroupSalary() = False Then
            BtnInsertDefaultgroup.Visible = True
            BtnInsertDefaultgroup.Enabled = True
        End If

        If Chk_CountRelatiionSalary() = False Then
            BtnInsertDefaultRelation.Visible = True
            BtnInsertDefaultRelation.Enabled = True

        End If

        ' If the table does not hold exactly six rows, or the count fails, the table is rewritten.
        ' The Boolean result of the rewrite is not checked here.
        If Chk_listMaliatNewYear() = False Then
            UPdatelistMaliatNewYear()
        End If
    End Sub
    ''' <summary>
    ''' True only when Define_listMaliat holds exactly 6 rows, the number the rewrite below inserts.
    ''' For example, 5 or 7 rows give False.
    ''' </summary>
    Private Function Chk_listMaliatNewYear() As Boolean
        Try
            ' Opens the shared ConectionBank if it is not already open and closes it again
            ' afterwards, on both the success path and the error path.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim CC As Long
            Using RC As New SqlClient.SqlCommand("select count(*) from Define_listMaliat  ", ConectionBank)
                CC = CLng(RC.ExecuteScalar)
                RC.Parameters.Clear()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If CC = 6 Then
                Chk_listMaliatNewYear = True
            Else
                Chk_listMaliatNewYear = False
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Chk_listMaliatNewYear = False
        End Try
    End Function
    ''' <summary>
    ''' Deletes every row and inserts six bands inside one CommittableTransaction, so a failure in
    ''' either step rolls both back and leaves the old rows in place.
    ''' </summary>
    Private Function UPdatelistMaliatNewYear() As Boolean
        Dim SqlTr As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' The connection is enlisted after it is opened, so both commands below run under
            ' SqlTr.
            ConectionBank.EnlistTransaction(SqlTr)
            Using cmd As New SqlCommand("Delete from Define_listMaliat ", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using

            ' The delete above has just emptied the table inside the same transaction, so the IF
            ' NOT EXISTS guard passes here. Each band's MinAmount equals the previous MaxAmount
            ' except the first, which starts at 1. For example, the second band covers 400000000
            ' to 500000000 with Darsad 10.
            Using Com As New SqlCommand("IF NOT EXISTS ( SELECT id FROM Define_listMaliat ) BEGIN INSERT INTO Define_listMaliat ( [Name] ,MinAmount ,MaxAmount ,Darsad ) VALUES ( N'پله اول' ,1 ,400000000 ,0 ) ,( N'پله دوم' ,400000000 ,500000000 ,10 ) ,( N'پله سوم' ,500000000 ,630000000 ,15 ) ,( N'پله چهارم' ,630000000 ,833000000 ,20 ) ,( N'پله پنجم' ,833000000 ,1000000000 ,25 ),( N'پله ششم' ,1000000000 ,2500000000 ,30 ) END;", ConectionBank)
                Com.ExecuteNonQuery()
            End Using
            SqlTr.Commit()
            SqlTr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            UPdatelistMaliatNewYear = True
        Catch ex As Exception
            ' On any failure the transaction is rolled back, the connection is closed and the
            ' error is passed to GetError, and the function returns False.
            SqlTr.Rollback()
            SqlTr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListMaliat", "UPdatelistMaliatNewYear")
            UPdatelistMaliatNewYear = False
        End Try
    End Function
    ''' <summary>
    ''' True when at least one SalaryParameter row has a non-null ParameterId; COUNT on a column
    ''' skips NULLs.
    ''' </summary>
    Private Function Chk_CountParametrSalary() As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim CC As Long
            Using RC As New SqlClient.SqlCommand("select count(ParameterId) AS CC from SalaryParameter  ", ConectionBank)
                CC = CLng(RC.ExecuteScalar)
                RC.Parameters.Clear()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If CC > 0 Then
                Chk_CountParametrSalary = True
            Else
                Chk_CountParametrSalary = False
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Chk_CountParametrSalary = False
        End Try
    End Function
    ''' <summary>
    ''' Same pattern for DefineOccupationalGroup: True when the count of non-null Id values is above
    ''' 0.
    ''' </summary>
    Private Function Chk_CountGroupSalary() As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim CC As Long
            Using RC As New SqlClient.SqlCommand("select count(Id) AS CC from DefineOccupationalGroup ", ConectionBank)
                CC = CLng(RC.ExecuteScalar)
                RC.Parameters.Clear()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If CC > 0 Then
                Chk_CountGroupSalary = True
            Else
                Chk_CountGroupSalary = False
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Chk_CountGroupSalary = False
        End Try
    End Function
    ''' <summary>
    ''' Same pattern for SalaryGroupRParameter, whose emptiness decides whether
    ''' BtnInsertDefaultRelation is shown.
    ''' </summary>
    Private Function Chk_CountRelatiionSalary() As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim CC As Long
            Using RC As New SqlClient.SqlCommand("select count(Id) AS CC from SalaryGroupRParameter", ConectionBank)
                CC = CLng(RC.ExecuteScalar)
                RC.Parameters.Clear()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If CC > 0 Then
                Chk_CountRelatiionSalary = True
            Else
                Chk_CountRelatiionSalary = False
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Chk_CountRelatiionSalary = False
        End Try
    End Function
    ''' <summary>
    ''' Four permission strings, keyed F278 to F281, each govern one trio of New, Edit and Delete
    ''' buttons. The result "-1" skips a trio and leaves it as it was. An empty string, or a first
    ''' character of 0, disables all three. Otherwise characters two to four each control one
    ''' button.
    ''' </summary>
    Private Sub SetButton()
        Try

            Access_Form = Get_Access_Form("F278")

            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) = True Then
                    Me.BtnNew.Enabled = False
                    Me.BtnEdit.Enabled = False
                    Me.BtnDelete.Enabled = False

                Else
                    ' Single characters are compared numerically with 0. For example, "1101" keeps
                    ' New and Delete enabled and visible, and hides and disables Edit. A string
                    ' shorter than four characters makes Substring throw, which ends in the Catch
                    ' and closes the form.
                    If Access_Form.Substring(0, 1) = 0 Then
                        Me.BtnNew.Enabled = False
                        Me.BtnEdit.Enabled = False
                        Me.BtnDelete.Enabled = False

                    Else

                        If Access_Form.Substring(1, 1) = 0 Then
                            Me.BtnNew.Enabled = False
                            Me.BtnNew.Visible = False
                        Else
                            Me.BtnNew.Enabled = True
                            Me.BtnNew.Visible = True

                        End If

                        If Access_Form.Substring(2, 1) = 0 Then
                            Me.BtnEdit.Enabled = False
                            Me.BtnEdit.Visible = False
                        Else
                            Me.BtnEdit.Enabled = True
                            Me.BtnEdit.Visible = True

                        End If
                        If Access_Form.Substring(3, 1) = 0 Then
                            Me.BtnDelete.Enabled = False
                            Me.BtnDelete.Visible = False
                        Else
                            Me.BtnDelete.Enabled = True
                            Me.BtnDelete.Visible = True

                        End If
                    End If

                End If
            End If

            ' The F279 string is read into the same Access_Form field and applies the same rules
            ' to the occupational-group buttons, including hiding them.
            Access_Form = Get_Access_Form("F279")

            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) = True Then
                    Me.BtnNewGroup.Enabled = False
                    Me.BtnEditGroup.Enabled = False
                    Me.BtnDeleteGroup.Enabled = False

                Else
                    If Access_Form.Substring(0, 1) = 0 Then
                        Me.BtnNewGroup.Enabled = False
                        Me.BtnEditGroup.Enabled = False
                        Me.BtnDeleteGroup.Enabled = False
                    Else
                        If Access_Form.Substring(1, 1) = 0 Then
                            Me.BtnNewGroup.Enabled = False
                            Me.BtnNewGroup.Visible = False
                        Else
                            Me.BtnNewGroup.Enabled = True
                            Me.BtnNewGroup.Visible = True
                        End If
                        If Access_Form.Substring(2, 1) = 0 Then
                            Me.BtnEditGroup.Enabled = False
                            Me.BtnEditGroup.Visible = False
                        Else
                            Me.BtnEditGroup.Enabled = True
                            Me.BtnEditGroup.Visible = True

                        End If
                        If Access_Form.Substring(3, 1) = 0 Then
                            Me.BtnDeleteGroup.Enabled = False
                            Me.BtnDeleteGroup.Visible = False
                        Else
                            Me.BtnDeleteGroup.Enabled = True
                            Me.BtnDeleteGroup.Visible = True
                        End If
                    End If

                End If
            End If

            ' For F280 and F281 a 0 flag only disables the button. It never hides it, and a 1 flag
            ' does not re-enable it.
            Access_Form = Get_Access_Form("F280")

            If Access_Form <> "-1" Then

                If String.IsNullOrEmpty(Access_Form) = True Then
                    Me.BtnNewGroupRParameter.Enabled = False
                    Me.BtnEditGroupRParameter.Enabled = False
                    Me.BtnDeleteGroupRParameter.Enabled = False


                Else
                    If Access_Form.Substring(0, 1) = 0 Then
                        Me.BtnNewGroupRParameter.Enabled = False
                        Me.BtnEditGroupRParameter.Enabled = False
                        Me.BtnDeleteGroupRParameter.Enabled = False
                    Else
                        If Access_Form.Substring(1, 1) = 0 Then
                            Me.BtnNewGroupRParameter.Enabled = False

                        End If
                        If Access_Form.Substring(2, 1) = 0 Then
                            Me.BtnEditGroupRParameter.Enabled = False

                        End If
                        If Access_Form.Substring(3, 1) = 0 Then
                            Me.BtnDeleteGroupRParameter.Enabled = False

                        End If
                    End If

                End If
            End If


            Access_Form = Get_Access_Form("F281")

            If Access_Form <> "-1" Then

                If String.IsNullOrEmpty(Access_Form) = True Then
                    Me.BtnNewGRP.Enabled = False
                    Me.BtnEditGRP.Enabled = False
                    Me.BtnDeleteGRP.Enabled = False


                Else
                    If Access_Form.Substring(0, 1) = 0 Then
                        Me.BtnNewGRP.Enabled = False
                        Me.BtnEditGRP.Enabled = False
                        Me.BtnDeleteGRP.Enabled = False
                    Else
                        If Access_Form.Substring(1, 1) = 0 Then
                            Me.BtnNewGRP.Enabled = False

                        End If
                        If Access_Form.Substring(2, 1) = 0 Then
                            Me.BtnEditGRP.Enabled = False

                        End If
                        If Access_Form.Substring(3, 1) = 0 Then
                            Me.BtnDeleteGRP.Enabled = False

                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            ' Any exception here, including one from a short permission string, is logged and
            ' closes the form.
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefinekalaTTAC", "SetButton")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Selecting RdBtnEzafat also resets CmbType to its first item. Switching to RdBtnKosorat
    ''' leaves CmbType as it is.
    ''' </summary>
    Private Sub RdBtnEzafat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnEzafat.CheckedChanged
        If RdBtnEzafat.Checked = True Then
            SetLblText(True)
            CmbType.Text = CmbType.Items(0)
        Else
            SetLblText(False)
        End If
    End Sub

    ''' <summary>
    ''' Both radio handlers fire on one switch and set the same caption, so the label stays
    ''' consistent whichever handler runs last.
    ''' </summary>
    Private Sub RdBtnKosorat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnKosorat.CheckedChanged
        If RdBtnKosorat.Checked = True Then
            SetLblText(False)
        Else
            SetLblText(True)

        End If
    End Sub

    ''' <summary>
    ''' ParameterTypeInsert 0 makes BtnSave take the insert and duplicate-name path. The panel is
    ''' unlocked first so that the fields below are cleared in the editing state.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        ParameterTypeInsert = 0
        ParameterActivityBtn(True)

        TxtPameter.Text = ""

        TxtSubSystem.Text = ""
        TxtIdParameter.Text = 0
        TxtIdSubSystem.Text = 0

        TxtCodeFormula.Text = 0
        TxtFormula.Text = ""
        TxtIdParamaterFormula.Text = ""
        BtnFormula.Enabled = False
        ' Clearing the check raises ChkFormula_CheckedChanged, which disables BtnFormula as well.
        ChkFormula.Checked = False

        ChkTime.Checked = False
        ChkCovered_Bimeh.Checked = False
        ChkCovered_maliat.Checked = False

    End Sub

    ''' <summary>
    ''' str_name captures the name being edited so that AreYouEditP lets this row be saved under its
    ''' own name.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ParameterTypeInsert = 1
        ParameterActivityBtn(True)
        str_name = TxtPameter.Text.Trim

        ' A non-main parameter cannot stay covered, so both coverage boxes are cleared when
        ' editing starts.
        If ChkMainParametr.Checked = False Then
            ChkCovered_Bimeh.Checked = False
            ChkCovered_maliat.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' The id comes from the Cln_Id cell of the current grid row. The delete runs only after a Yes
    ''' answer and an empty relation check. The reload and the lock below run whatever the answer.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        If DGVParameter.RowCount < 1 Then
            MessageBox.Show("ردیفی حقوقی برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            Dim R As String = MessageBox.Show("ايا مي خواهيد ردیف جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If R = vbYes Then

                Dim CheckTrue As Boolean = CheckRelationInDeleteRow("SalaryParameter", CLng(Me.DGVParameter.Item("Cln_Id", Me.DGVParameter.CurrentRow.Index).Value))

                If CheckTrue = True Then
                    ParameterActivityWithDataBase("'Delete'")

                End If
            End If
            ParameterActivityWithDataBase("'Select'")
            ParameterActivityBtn(False)
        End If
    End Sub
    ''' <summary>
    ''' Looks for SalaryGroupRParameter rows that point at the id. "SalaryParameter" filters on
    ''' ParameterId, and any other table name filters on GroupId. For example, ("SalaryParameter",
    ''' 12) builds "… where ParameterId=12".
    ''' </summary>
    Private Function CheckRelationInDeleteRow(ByVal TableName As String, ByVal IdR As Long) As Boolean
        Try

            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter

            Dim Query As String = "select * from SalaryGroupRParameter where " & If(TableName = "SalaryParameter", "ParameterId", " GroupId") & "=" & IdR
            ds.Clear()
            If da IsNot Nothing Then da.Dispose()
            da = New System.Data.SqlClient.SqlDataAdapter(Query, DataSource)
            da.Fill(ds, "SalaryGroupRParameter")

            ' Any linked row blocks the delete with a message. A query error also returns False,
            ' so a delete never proceeds after a failed check.
            If ds.Tables("SalaryGroupRParameter").Rows.Count > 0 Then
                MessageBox.Show("به دلیل ایجاد رابطه گروه شغلی و  پارامتر امکان حذف وجود ندارد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False

            Else

                Return True
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "CheckcityRepeate")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only the panel is locked; the typed values stay in the boxes until the next New or reload.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click

        ParameterActivityBtn(False)
    End Sub

    Private Sub ChkFormula_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFormula.CheckedChanged
        ' Same rule as ParameterActivityBtn: the formula button follows an enabled, checked box.
        If ChkFormula.Enabled = True And ChkFormula.Checked = True Then
            BtnFormula.Enabled = True
        Else
            BtnFormula.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the ChkTime rule in ParameterActivityBtn, so both paths leave the date pickers in
    ''' the same state.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTime.CheckedChanged
        If ChkTime.Enabled = True And ChkTime.Checked = True Then
            Me.FarsiDate1.Enabled = True
            Me.FarsiDate2.Enabled = True
        Else
            Me.FarsiDate1.Enabled = False
            Me.FarsiDate2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On every row paint, the header caption is drawn at y 6 and the 1-based row number at the
    ''' row's own top, each 40 pixels in from the grid's right edge. For example, RowIndex 0 draws
    ''' "1".
    ''' </summary>
    Private Sub DGVPersonnelItem_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVPersonnelItem.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGVPersonnelItem.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGVPersonnelItem.DefaultCellStyle.Font, brushRowPostPaint, DGVPersonnelItem.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVPersonnelItem.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGVPersonnelItem.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
End Class
