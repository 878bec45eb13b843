' Maintains two linked SQL Server tables on a two-tab form: first-level records in
' Define_OneSarFasl, and second-level records in Define_SarFasl, each of which points to a
' first-level Id through IdOne. Each table is loaded into its own DataSet through an adapter whose
' write commands come from SqlCommandBuilder, and is shown through a BindingSource in a grid, a
' navigator and bound boxes. Add or Edit switches a tab into edit mode and records the mode in edt
' or edtTwo. Save checks the name against the database, commits the BindingSource, writes through
' the adapter, and RefreshBank then reloads both tables. The second tab picks its parent by name
' from CmbOneId, and that name is resolved to an Id in TxtOneId; function keys reach the same
' buttons through getkey.
Imports System.Data.SqlClient

Public Class DefineOtherSarFasl

    ''' <summary>
    ''' 0 means the pending save is an add and 1 means an edit. edt serves the first tab and edtTwo
    ''' the second, so each holds what the last Add or Edit click on its own tab set.
    ''' </summary>
    Dim edt As Integer
    Dim edtTwo As Integer
    Dim Id_Country As Integer
    Dim Id_Ostan As Integer
    Dim Id_City As Integer
    Dim id_part As Integer
    ''' <summary>
    ''' This is the name the record had when Edit was pressed. The edit duplicate checks use it to
    ''' let a record keep its own name. str_name serves the first tab and str_nameTwo the second.
    ''' </summary>
    Dim str_name As String
    Dim str_nameTwo As String
    Dim str_fam As String
    ''' <summary>
    ''' Binds the second tab's boxes to columns of the current bs_C row, so it must run after
    ''' Fill_TwoGroup has set bs_C's DataMember. It runs only once, because WinForms refuses a
    ''' second binding to the same Text property. With OnValidation, a typed value reaches the row
    ''' when the control validates.
    ''' </summary>
    Private Sub set_txtbindTwo()

        TxtNamTwo.DataBindings.Add("text", bs_C, ".Nam", True, DataSourceUpdateMode.OnValidation)
        TxtIdTwo.DataBindings.Add("text", bs_C, ".IdCodeTwo", True, DataSourceUpdateMode.OnValidation)
        TxtOneId.DataBindings.Add("text", bs_C, ".IdOne", True, DataSourceUpdateMode.OnValidation)
        TxtDisc.DataBindings.Add("text", bs_C, ".Discription", True, DataSourceUpdateMode.OnValidation)
        CmbRefrence.DataBindings.Add("text", bs_C, ".Ref", True, DataSourceUpdateMode.OnValidation)

    End Sub

    ''' <summary>
    ''' Same binding for the first tab against bs_O; Load calls it once, after Fill_OneGroup.
    ''' </summary>
    Private Sub set_txtbindOne()

        TxtNamOne.DataBindings.Add("text", bs_O, ".NamOne", True, DataSourceUpdateMode.OnValidation)
        TxtIdOne.DataBindings.Add("text", bs_O, ".IdCodeOne", True, DataSourceUpdateMode.OnValidation)
    End Sub
#Region "OneGroup"
    ''' <summary>
    ''' ds_O holds the loaded first-level table, dta_O reads and writes it, and bs_O feeds DGV2, BN1
    ''' and the bound boxes. Fill_OneGroup replaces dta_O, and RefreshBank and the save and delete
    ''' handlers then reuse that instance.
    ''' </summary>
    Dim ds_O As New DataSet
    Dim str_O As String = "select * From Define_OneSarFasl"
    Dim dta_O As New SqlDataAdapter(str_O, PublicFunction.DataSource)
    Dim bs_O As New BindingSource
    ''' <summary>
    ''' Rebuilds the first tab's adapter and binding. SqlCommandBuilder derives UPDATE, INSERT and
    ''' DELETE from the select * query, and the commands are stored on dta_O so that later Update
    ''' calls use them. If the fill fails before bs_O is bound, bs_O.DataSource stays Nothing, which
    ''' Load tests before going on.
    ''' </summary>
    Private Sub Fill_OneGroup()
        Try


            ds_O.Clear()
            If dta_O IsNot Nothing Then dta_O.Dispose()
            dta_O = New SqlDataAdapter(str_O, PublicFunction.DataSource)
            Dim cmdbul_O As New SqlCommandBuilder(dta_O)
            dta_O.UpdateCommand = cmdbul_O.GetUpdateCommand
            dta_O.InsertCommand = cmdbul_O.GetInsertCommand
            dta_O.DeleteCommand = cmdbul_O.GetDeleteCommand
            ' With constraints off, rows that break a schema constraint while loading raise no
            ' error during the fill.
            ds_O.EnforceConstraints = False
            dta_O.Fill(ds_O, "Define_OneSarFasl")

            Dim PrimaryKeyColumns(1) As DataColumn
            PrimaryKeyColumns(0) = ds_O.Tables("Define_OneSarFasl").Columns("Id")
            ds_O.Tables("Define_OneSarFasl").PrimaryKey = PrimaryKeyColumns

            DGV2.AutoGenerateColumns = False
            bs_O.DataSource = ds_O
            bs_O.DataMember = "Define_OneSarFasl"
            DGV2.DataSource = bs_O
            BN1.BindingSource = bs_O


        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "Fill_OneGroup")
            disableOneGroup(True)
            Me.Close()

        End Try
     
    End Sub
#End Region

#Region "TwoGroup"
    ''' <summary>
    ''' Second-tab counterparts of ds_O, str_O, dta_O and bs_O, used the same way for Define_SarFasl
    ''' through DGV3 and BN2.
    ''' </summary>
    Dim ds_C As New DataSet
    Dim str_C As String = "select * From Define_SarFasl"
    Dim dta_C As New SqlDataAdapter(str_C, PublicFunction.DataSource)
    Dim bs_C As New BindingSource
    ''' <summary>
    ''' Same steps as Fill_OneGroup, applied to Define_SarFasl and bs_C.
    ''' </summary>
    Private Sub Fill_TwoGroup()
        Try


            ds_C.Clear()
            If dta_C IsNot Nothing Then dta_C.Dispose()
            dta_C = New SqlDataAdapter(str_C, PublicFunction.DataSource)
            Dim cmd_C As New SqlCommandBuilder(dta_C)
            dta_C.UpdateCommand = cmd_C.GetUpdateCommand
            dta_C.InsertCommand = cmd_C.GetInsertCommand
            dta_C.DeleteCommand = cmd_C.GetDeleteCommand
            ds_C.EnforceConstraints = False
            dta_C.Fill(ds_C, "Define_SarFasl")

            Dim PrimaryKeyColumns(1) As DataColumn
            PrimaryKeyColumns(0) = ds_C.Tables("Define_SarFasl").Columns("Id")
            ds_C.Tables("Define_SarFasl").PrimaryKey = PrimaryKeyColumns

            DGV3.AutoGenerateColumns = False
            bs_C.DataSource = ds_C
            bs_C.DataMember = "Define_SarFasl"
            DGV3.DataSource = bs_C
            BN2.BindingSource = bs_C


        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "Fill_TwoGroup")
            disableTwoGroup(True)
            Me.Close()

        End Try
       
    End Sub
#End Region
    ''' <summary>
    ''' flag True is browse mode: the boxes are read-only, the grid, navigator and Add are live, and
    ''' Save and Cancel are off. flag False is the reverse, which is edit mode. Edit and Delete
    ''' follow flag only while Fnew is False; otherwise they stay disabled in both modes.
    ''' </summary>
    Private Sub disableOneGroup(ByVal flag As Boolean)
        TxtNamOne.ReadOnly = flag
        TxtIdOne.ReadOnly = flag

        BN1.Enabled = flag
        BtnSaveOstan.Enabled = Not flag
        BtnCanOstan.Enabled = Not flag
        DGV2.Enabled = flag
        BtnAddOstan.Enabled = flag
        If Fnew = False Then
            BtnEditOstan.Enabled = flag
            BtnDelOstan.Enabled = flag
        Else
            BtnEditOstan.Enabled = False
            BtnDelOstan.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same scheme as disableOneGroup. CmbRefrence and CmbOneId are enabled only in edit mode, so
    ''' the parent and reference of a record can change only during an add or edit.
    ''' </summary>
    Private Sub disableTwoGroup(ByVal flag As Boolean)

        TxtNamTwo.ReadOnly = flag
        TxtDisc.ReadOnly = flag
        TxtIdTwo.ReadOnly = flag

        BN2.Enabled = flag
        BtnSaveCity.Enabled = Not flag
        BtnCanCity.Enabled = Not flag
        CmbRefrence.Enabled = Not flag
        DGV3.Enabled = flag
        BtnAddCity.Enabled = flag
        BtnEditCity.Enabled = flag
        CmbOneId.Enabled = Not flag
        If Fnew = False Then
            BtnDelCity.Enabled = flag
            BtnEditCity.Enabled = flag
        Else
            BtnDelCity.Enabled = False
            BtnEditCity.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form. F2, F3, F4, F6 and F7 trigger Add, Edit, Delete, Save and Cancel on
    ''' one tab. Each handler runs only if its button is enabled, so the keyboard obeys the same
    ''' mode rules as the mouse.
    ''' </summary>
    Private Sub getkey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        ElseIf e.KeyCode = Keys.F2 Then
            ' Focus() is called on the first tab page, and its Boolean result decides which tab
            ' the key acts on. If that call returns False, the second page's Focus() is tried.
            If Me.TabControl1.TabPages(0).Focus = True Then
                If BtnAddOstan.Enabled = True Then
                    BtnAddOstan_Click(Nothing, Nothing)
                End If
            ElseIf Me.TabControl1.TabPages(1).Focus = True Then
                If BtnAddCity.Enabled = True Then
                    BtnAddCity_Click(Nothing, Nothing)
                End If
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If Me.TabControl1.TabPages(0).Focus = True Then
                If BtnEditOstan.Enabled = True Then
                    BtnEditOstan_Click(Nothing, Nothing)
                End If
            ElseIf Me.TabControl1.TabPages(1).Focus = True Then
                If BtnEditCity.Enabled = True Then
                    BtnEditCity_Click(Nothing, Nothing)
                End If
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If Me.TabControl1.TabPages(0).Focus = True Then
                If BtnDelOstan.Enabled = True Then
                    BtnDelOstan_Click(Nothing, Nothing)
                End If
            ElseIf Me.TabControl1.TabPages(1).Focus = True Then
                If BtnDelCity.Enabled = True Then
                    BtnDelCity_Click(Nothing, Nothing)
                End If
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            If Me.TabControl1.TabPages(0).Focus = True Then
                If BtnSaveOstan.Enabled = True Then
                    BtnSaveOstan_Click(Nothing, Nothing)
                End If
            ElseIf Me.TabControl1.TabPages(1).Focus = True Then
                If BtnSaveCity.Enabled = True Then
                    BtnSaveCity_Click(Nothing, Nothing)
                End If
            End If

        ElseIf e.KeyCode = Keys.F7 Then
            If Me.TabControl1.TabPages(0).Focus = True Then
                If BtnCanOstan.Enabled = True Then
                    BtnCanOstan_Click(Nothing, Nothing)
                End If
            ElseIf Me.TabControl1.TabPages(1).Focus = True Then
                If BtnCanCity.Enabled = True Then
                    BtnCanCity_Click(Nothing, Nothing)
                End If
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            ' A disabled Add button means that tab is in edit mode, so its pending row edit is
            ' cancelled and the tab returns to browse mode before both tables reload.
            If Me.BtnAddOstan.Enabled = False Then
                bs_O.CancelEdit()
                disableOneGroup(True)
            End If
            If Me.BtnAddCity.Enabled = False Then
                bs_C.CancelEdit()
                disableTwoGroup(True)
            End If
            RefreshBank()

        End If
    End Sub

    ''' <summary>
    ''' Sends form-level keys to the shared shortcut handler.
    ''' </summary>
    Private Sub DefineOtherSarFasl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        getkey(e)
    End Sub
    ''' <summary>
    ''' Loads both tables first, then fills the parent combo and binds the boxes, because the
    ''' bindings need bs_O and bs_C already set. Both tabs then start in browse mode.
    ''' </summary>
    Private Sub Factory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_OneGroup()
        Fill_TwoGroup()
        ' Either fill reports failure by leaving its BindingSource without a DataSource; binding
        ' then would fail, so Load stops here.
        If bs_O.DataSource Is Nothing OrElse bs_C.DataSource Is Nothing Then Exit Sub
        FillOneGroup()
        set_txtbindOne()
        set_txtbindTwo()
        disableOneGroup(True)
        disableTwoGroup(True)
        DGV2.Columns("Cln_NameOstan").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DGV3.Columns("Cln_NamCity").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Highlights the first row of each grid when the grid has rows.
        If DGV2.RowCount > 0 Then DGV2.Rows(0).Selected = True
        If DGV3.RowCount > 0 Then DGV3.Rows(0).Selected = True
    End Sub

    Private Sub Txtname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "؟" Or e.KeyChar = "'" Or e.KeyChar = "|" Then e.Handled = True
    End Sub

#Region "NameOstanChanges"
    ''' <summary>
    ''' Enter moves from the name to the Id box.
    ''' </summary>
    Private Sub TxtNameOstan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNamOne.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtIdOne.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Marking e.Handled blocks the listed characters at the keyboard. TextChanged separately
    ''' strips comma, semicolon and apostrophe from any text that arrives.
    ''' </summary>
    Private Sub TxtNameOstan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNamOne.KeyPress
        If e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "؟" Or e.KeyChar = "'" Or e.KeyChar = "|" Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Runs only in edit mode; while browsing, Add is enabled and the bound text is left untouched.
    ''' </summary>
    Private Sub TxtNameOstan_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNamOne.LostFocus
        If BtnAddOstan.Enabled Then Exit Sub
        Dim str As String = ""
        str = TxtNamOne.Text.Trim
        ' Trims the name and shortens doubled spaces; for example, " a  b " becomes "a b".
        str = str.Replace("  ", " ")
        str = str.Replace("   ", " ")
        str = str.Replace("    ", " ")
        TxtNamOne.Text = str
    End Sub
    Private Sub TxtNameOstan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNamOne.TextChanged
        ' Setting Text raises TextChanged again. The second pass finds nothing left to remove, so
        ' the recursion stops after one level.
        TxtNamOne.Text = TxtNamOne.Text.Replace(",", "")
        TxtNamOne.Text = TxtNamOne.Text.Replace(";", "")
        TxtNamOne.Text = TxtNamOne.Text.Replace("'", "")
    End Sub
#End Region
#Region "عمليات_گروه_اصلي"
    ''' <summary>
    ''' Enters edit mode and appends a blank row to bs_O; the bound boxes then show that row. edt =
    ''' 0 tells Save to run the add duplicate check.
    ''' </summary>
    Private Sub BtnAddOstan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddOstan.Click
        disableOneGroup(False)
        Try
            ' Reloads before AddNew, so the new row joins current database data rather than a
            ' stale copy. If anything throws, the tab returns to browse mode.
            RefreshBank()
            bs_O.AddNew()
            edt = 0
            TxtNamOne.Focus()
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "BtnAddOstan_Click")
            disableOneGroup(True)

        End Try
        


    End Sub
    ''' <summary>
    ''' CancelEdit discards the pending new or edited row. The reload then shows the stored data
    ''' again.
    ''' </summary>
    Private Sub BtnCanOstan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCanOstan.Click

        bs_O.CancelEdit()
        disableOneGroup(True)
        RefreshBank()
        BtnAddOstan.Focus()

    End Sub

    Private Sub BtnDelOstan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelOstan.Click
        ' The comparison reads as (bs_O.Count > 0) = False. With a Count of 0, that is False =
        ' False, which is True, so the empty case shows a message and disables Edit and Delete.
        If bs_O.Count > 0 = False Then
            MessageBox.Show("هيچ گروهی براي حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            BtnDelOstan.Enabled = False
            BtnEditOstan.Enabled = False
            RefreshBank()
            Exit Sub
        End If

        Dim res As String = MessageBox.Show("ايا مي خواهيد گروه جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If res = DialogResult.Yes Then
            Try


                ' RemoveAt marks the current row as deleted, and Update sends the generated
                ' DELETE. If that fails, the catch calls RefreshBank, whose Clear and Fill discard
                ' the local deletion.
                bs_O.RemoveAt(bs_O.Position)
                dta_O.Update(ds_O, "Define_OneSarFasl")
                ds_O.AcceptChanges()
                RefreshBank()
            Catch ex As Exception
                GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "BtnDelOstan_Click")
                RefreshBank()

            End Try
           
        End If
    End Sub

    ''' <summary>
    ''' Stores the name as it stood before editing in str_name, so the edit duplicate check can let
    ''' the record keep its own name.
    ''' </summary>
    Private Sub BtnEditOstan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditOstan.Click
        If bs_O.Count > 0 = False Then
            MessageBox.Show("هيچ گروهی براي ويرايش وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            BtnDelOstan.Enabled = False
            BtnEditOstan.Enabled = False
            RefreshBank()
            Exit Sub
        End If
        disableOneGroup(False)
        edt = 1
        str_name = Trim(TxtNamOne.Text)

    End Sub

    ''' <summary>
    ''' Requires a non-blank name, then runs the duplicate check that matches edt, and stops with a
    ''' message on failure. Only then does it commit and write to the database.
    ''' </summary>
    Private Sub BtnSaveOstan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveOstan.Click
        Try
            If Trim(TxtNamOne.Text) = "" Then
                MessageBox.Show("نام گروه را وارد كنيد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TxtNamOne.Focus()
                Exit Sub
            End If

            ' For an add, any stored row with the same name rejects the save.
            If edt = 0 Then
                If AreYouAddOne(TxtNamOne.Text) = False Then
                    MessageBox.Show("  نام گروه مورد نظر تکراری است لطفا جهت تغيير از ويرايش استفاده كنيد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' For an edit, renaming "A" to "B" when "B" exists fails, because the match "B"
            ' differs from str_name "A". Saving "A" unchanged passes, because the match equals
            ' str_name.
            If edt = 1 Then
                If AreYouEditOne(TxtNamOne.Text) = False Then
                    MessageBox.Show("نام گروه مورد نظر تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' EndEdit moves the pending box values into the DataTable row, so Update sees it as
            ' added or modified. AcceptChanges after Update clears the row states, so the next
            ' Update does not resend them.
            bs_O.EndEdit()
            dta_O.Update(ds_O, "Define_OneSarFasl")
            DGV2.Refresh()
            DGV2.RefreshEdit()
            ds_O.AcceptChanges()
            RefreshBank()
            disableOneGroup(True)

            ' Delete is re-enabled after a save only while Fnew is False, matching the rule in
            ' disableOneGroup.
            If Fnew = False Then BtnDelOstan.Enabled = True
            BtnAddOstan.Focus()
            FillOneGroup()

        Catch ex As Exception
            disableOneGroup(True)
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "BtnSaveOstan_Click")
            RefreshBank()
        End Try

    End Sub
    ''' <summary>
    ''' Returns True when no stored row has exactly this NamOne, so that name can be added. The name
    ''' is passed as a parameter, and the match follows the database column's comparison rules.
    ''' </summary>
    Private Function AreYouAddOne(ByVal nam As String) As Boolean
        Dim str As String = "select NamOne  from Define_OneSarFasl WHERE NamOne=@nam"
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        ds.Clear()
        If da IsNot Nothing Then da.Dispose()
        da = New SqlDataAdapter(str, DataSource)
        da.SelectCommand.Parameters.AddWithValue("@nam", If(nam, ""))
        da.Fill(ds, "Define_OneSarFasl")

        If ds.Tables("Define_OneSarFasl").Rows.Count < 1 Then Return True Else Return False

    End Function
    ''' <summary>
    ''' Returns True when no row has this name, or when the first match's trimmed name equals
    ''' str_name, which is the name captured at Edit time.
    ''' </summary>
    Private Function AreYouEditOne(ByVal nam As String) As Boolean
        Dim str As String = "select NamOne  from Define_OneSarFasl WHERE NamOne=@nam"
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        ds.Clear()
        If da IsNot Nothing Then da.Dispose()
        da = New SqlDataAdapter(str, DataSource)
        da.SelectCommand.Parameters.AddWithValue("@nam", If(nam, ""))
        da.Fill(ds, "Define_OneSarFasl")

        If ds.Tables("Define_OneSarFasl").Rows.Count >= 1 Then
            If ds.Tables("Define_OneSarFasl").Rows(0).Item("NamOne").ToString.Trim = str_name Then Return True Else Return False
        Else
            Return True
        End If
    End Function
#End Region
    ''' <summary>
    ''' Lists every NamOne from ds_O in table order. Save uses this list to confirm that the combo
    ''' text names a real first-level record.
    ''' </summary>
    Private Sub FillOneGroup()
        CmbOneId.Items.Clear()
        For j As Integer = 0 To ds_O.Tables(0).Rows.Count - 1
            CmbOneId.Items.Add(ds_O.Tables(0).Rows(j).Item("NamOne"))
        Next
    End Sub
    ''' <summary>
    ''' Finds the first in-memory first-level row with exactly this name and returns its Id. It
    ''' returns -1 when none is found, which Save treats as no parent selected.
    ''' </summary>
    Private Function GetIdOne(ByVal Nam As String) As Long
        Dim rows() As DataRow = ds_O.Tables(0).Select("NamOne ='" & Nam & "'")
        If rows.Length >= 1 Then
            Return rows(0)!Id
        Else : Return -1
        End If

    End Function
    Private Function GetIdTwo(ByVal Nam As String, ByVal idO As String) As Long
        Dim rows() As DataRow = ds_C.Tables(0).Select("Nam ='" & Nam & "' AND IdOne=" & idO)
        If rows.Length >= 1 Then
            Return rows(0)!ID
        Else : Return -1
        End If

    End Function
    ''' <summary>
    ''' Reverse lookup from Id to NamOne; it returns "" when no row has that Id.
    ''' </summary>
    Private Function GetNamOne(ByVal Id As Long) As String
        Dim rows() As DataRow = ds_O.Tables(0).Select("ID =" & Id)
        If rows.Length >= 1 Then
            Return rows(0)!NamOne
        Else : Return ""
        End If

    End Function
    Private Function GetNamTwo(ByVal Id As Long) As String
        Dim rows() As DataRow = ds_C.Tables(0).Select("ID =" & Id)
        If rows.Length >= 1 Then
            Return rows(0)!Nam
        Else : Return ""
        End If

    End Function
    ''' <summary>
    ''' After each row paints, a header label is drawn near the grid's right edge, and the 1-based
    ''' row number is drawn at the right of that row.
    ''' </summary>
    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            ' Once the grid has 1000 or more rows, numbers have four or more digits, so they start
            ' 10 pixels further left.
            If DGV2.RowCount < 1000 Then

                e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
            Else
                e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 50, e.RowBounds.Location.Y)
            End If

        End Using
    End Sub
    ''' <summary>
    ''' Enter goes to Save in edit mode, otherwise to Add.
    ''' </summary>
    Private Sub TxtTellOstan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtIdOne.KeyDown
        If e.KeyCode = Keys.Enter Then
            If BtnSaveOstan.Enabled = True Then
                BtnSaveOstan.Focus()
            Else
                BtnAddOstan.Focus()
            End If
        End If
    End Sub

#Region "عمليات_گروه_فرعي"
    ''' <summary>
    ''' Starts a new second-level row and clears the parent combo. It puts the first CmbRefrence
    ''' item in place and sets edtTwo = 0 for the add duplicate check. If CmbRefrence has no items,
    ''' Items(0) throws and the catch returns the tab to browse mode.
    ''' </summary>
    Private Sub BtnAddCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCity.Click
        disableTwoGroup(False)
        Try
            RefreshBank()
            bs_C.AddNew()
            edtTwo = 0
            CmbOneId.Focus()
            CmbOneId.Text = ""
            CmbRefrence.Text = ""
            CmbRefrence.Text = CmbRefrence.Items(0).ToString()
            ' The combo was just cleared, so this normally looks up "" and writes -1. Save later
            ' replaces it with the Id of the chosen parent.
            TxtOneId.Text = GetIdOne(CmbOneId.Text)
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "BtnAddCity_Click")
            disableTwoGroup(True)
            RefreshBank()

        End Try

    End Sub

    ''' <summary>
    ''' Discards the pending second-level row edit and reloads.
    ''' </summary>
    Private Sub BtnCanCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCanCity.Click
        bs_C.CancelEdit()
        disableTwoGroup(True)
        RefreshBank()
        BtnAddCity.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as BtnDelOstan_Click, against bs_C, dta_C and Define_SarFasl.
    ''' </summary>
    Private Sub BtnDelCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelCity.Click

        If bs_C.Count > 0 = False Then
            MessageBox.Show("هيچ سرفصلی براي حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            BtnDelCity.Enabled = False
            BtnEditCity.Enabled = False
            RefreshBank()
            Exit Sub
        End If
        Dim res As String = MessageBox.Show("ايا مي خواهيد سرفصل جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If res = DialogResult.Yes Then
            Try

                bs_C.RemoveAt(bs_C.Position)
                dta_C.Update(ds_C, "Define_SarFasl")
                ds_C.AcceptChanges()
                RefreshBank()
            Catch ex As Exception
                GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "BtnDelCity_Click")
                RefreshBank()
            End Try
           
        End If

    End Sub

    ''' <summary>
    ''' Captures the record's original name and parent Id before editing, for AreYouEditTwo.
    ''' </summary>
    Private Sub BtnEditCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditCity.Click
        If bs_C.Count > 0 = False Then
            MessageBox.Show("هيچ سرفصلی براي ويرايش وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            BtnDelCity.Enabled = False
            BtnEditCity.Enabled = False
            RefreshBank()
            Exit Sub
        End If
        disableTwoGroup(False)
        edtTwo = 1
        str_nameTwo = Trim(TxtNamTwo.Text)
        ' The trimmed text is implicitly converted to an Integer; a bound value of 3 stores
        ' Id_City = 3.
        Id_City = Trim(TxtOneId.Text)
    End Sub

    ''' <summary>
    ''' Resolves the parent, then checks the name, the parent selection and duplicates in that
    ''' order. Only then does it commit and write.
    ''' </summary>
    Private Sub BtnSaveCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveCity.Click

        Try
            ' Recomputes the parent Id from the combo's current text, so the saved IdOne follows
            ' the last selection even if typed instead of picked.
            TxtOneId.Text = GetIdOne(CmbOneId.Text)
            If Trim(TxtNamTwo.Text) = "" Then
                MessageBox.Show("نام سرفصل را وارد كنيد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TxtNamTwo.Focus()
                Exit Sub
            End If

            ' Rejects the save in three cases: an empty Id, an empty combo, or combo text that is
            ' not exactly one of the listed names. FindStringExact returns -1 in that last case.
            If String.IsNullOrEmpty(TxtOneId.Text.Trim()) Or CmbOneId.Text = "" Or CmbOneId.FindStringExact(CmbOneId.Text) = -1 Then
                MessageBox.Show("هیچ گروهی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CmbOneId.Focus()
                Exit Sub
            End If
            ' A -1 here means GetIdOne found no first-level row with the chosen name.
            If TxtOneId.Text = "-1" Then
                MessageBox.Show("هیچ گروهی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CmbOneId.Focus()
                Exit Sub
            End If

            ' Duplicates are counted only within one parent. Adding "X" under parent 5 passes even
            ' when "X" exists under parent 3.
            If edtTwo = 0 Then
                If AreYouAddTwo(TxtNamTwo.Text, TxtOneId.Text) = False Then
                    MessageBox.Show("  نام سرفصل مورد نظر تکراری است لطفا جهت تغيير از ويرايش استفاده كنيد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' For an edit, the match must be the same record by original name and original parent.
            If edtTwo = 1 Then
                If AreYouEditTwo(TxtNamTwo.Text, TxtOneId.Text) = False Then
                    MessageBox.Show("نام سرفصل مورد نظر تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' Same commit order as the first tab: EndEdit, then Update, then AcceptChanges, then
            ' the reload.
            bs_C.EndEdit()
            dta_C.Update(ds_C, "Define_SarFasl")
            DGV3.Refresh()
            DGV3.RefreshEdit()
            ds_C.AcceptChanges()
            RefreshBank()
            disableTwoGroup(True)

            If Fnew = False Then BtnDelCity.Enabled = True
            BtnAddCity.Focus()

        Catch ex As Exception
            disableTwoGroup(True)
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "BtnSaveCity_Click")
            RefreshBank()

        End Try
        
    End Sub
    ''' <summary>
    ''' Returns True when no row under parent IdOne has exactly this name. The name is a parameter,
    ''' while the numeric IdOne is written into the SQL text.
    ''' </summary>
    Private Function AreYouAddTwo(ByVal nam As String, ByVal IdOne As Long) As Boolean
        Dim str As String = "select Nam  from Define_SarFasl WHERE Nam=@nam AND IdOne=" & IdOne
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        ds.Clear()
        If da IsNot Nothing Then da.Dispose()
        da = New SqlDataAdapter(str, DataSource)
        da.SelectCommand.Parameters.AddWithValue("@nam", If(nam, ""))
        da.Fill(ds, "Define_SarFasl")

        If ds.Tables("Define_SarFasl").Rows.Count < 1 Then Return True Else Return False

    End Function
    ''' <summary>
    ''' A match passes when it is the edited record itself, with the same original name (str_nameTwo)
    ''' and original group (Id_City). With no match, the check also passes.
    ''' </summary>
    Private Function AreYouEditTwo(ByVal nam As String, ByVal idone As Long) As Boolean
        Dim str As String = "select Nam,IdOne  from Define_SarFasl WHERE Nam=@nam AND IdOne=" & idone
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        ds.Clear()
        If da IsNot Nothing Then da.Dispose()
        da = New SqlDataAdapter(str, DataSource)
        da.SelectCommand.Parameters.AddWithValue("@nam", If(nam, ""))
        da.Fill(ds, "Define_SarFasl")

        If ds.Tables("Define_SarFasl").Rows.Count >= 1 Then
            ' The query already limits matches to IdOne = TxtOneId.Text, so the row's IdOne equals
            ' that text, and the test rests on Id_City. Example: editing "X" in parent 3 and
            ' keeping parent 3 gives a match with IdOne 3 = Id_City, which passes. Moving "X" to
            ' parent 5, where another "X" exists, gives IdOne 5 ≠ Id_City 3, which fails.
            If (ds.Tables("Define_SarFasl").Rows(0).Item("Nam").ToString.Trim = str_nameTwo And ((ds.Tables("Define_SarFasl").Rows(0).Item("IdOne") <> TxtOneId.Text) Or (ds.Tables("Define_SarFasl").Rows(0).Item("IdOne") = Id_City))) Then Return True Else Return False
        Else : Return True

        End If
    End Function
#End Region
    ''' <summary>
    ''' Any key opens the parent list so matches are visible, and Enter moves on to the name box.
    ''' </summary>
    Private Sub CmbOstanId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOneId.KeyDown
        If Not CmbOneId.DroppedDown Then
            CmbOneId.DroppedDown = True
        End If

        If e.KeyCode = Keys.Enter Then
            TxtNamTwo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each new parent choice writes its Id into the bound TxtOneId; "-1" means the name was not
    ''' found.
    ''' </summary>
    Private Sub CmbCityId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOneId.SelectedIndexChanged
        TxtOneId.Text = GetIdOne(CmbOneId.Text)
    End Sub

    Private Sub TxtNameCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNamTwo.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtIdTwo.Focus()
        End If
    End Sub

    Private Sub TxtNameCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNamTwo.KeyPress
        If e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "؟" Or e.KeyChar = "'" Or e.KeyChar = "|" Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same clean-up as the first tab's name box, applied to the second-level name in edit mode
    ''' only.
    ''' </summary>
    Private Sub TxtNameCity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNamTwo.LostFocus
        If BtnAddCity.Enabled Then Exit Sub
        Dim str As String = ""
        str = TxtNamTwo.Text.Trim
        str = str.Replace("  ", " ")
        str = str.Replace("   ", " ")
        str = str.Replace("    ", " ")
        TxtNamTwo.Text = str
    End Sub
    ''' <summary>
    ''' Same character stripping as the first tab, with the same single-level re-entry.
    ''' </summary>
    Private Sub TxtNameCity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNamTwo.TextChanged
        TxtNamTwo.Text = TxtNamTwo.Text.Replace(",", "")
        TxtNamTwo.Text = TxtNamTwo.Text.Replace(";", "")
        TxtNamTwo.Text = TxtNamTwo.Text.Replace("'", "")
    End Sub
    ''' <summary>
    ''' Enter moves from the code box to the description box.
    ''' </summary>
    Private Sub TxtTellCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtIdTwo.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtDisc.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same row-number painting as DGV2.
    ''' </summary>
    Private Sub DGV3_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV3.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV3.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV3.DefaultCellStyle.Font, b, DGV3.Size.Width - 40, 6)
            If DGV3.RowCount < 1000 Then

                e.Graphics.DrawString(e.RowIndex + 1, DGV3.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV3.Size.Width - 40, e.RowBounds.Location.Y)
            Else
                e.Graphics.DrawString(e.RowIndex + 1, DGV3.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV3.Size.Width - 50, e.RowBounds.Location.Y)
            End If

        End Using
    End Sub
    Private Sub TxtNameP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "؟" Or e.KeyChar = "'" Or e.KeyChar = "|" Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Clears and refills both DataSets through the current adapters, then rebuilds the parent
    ''' combo. This discards any change not yet written. On failure the error is reported and the
    ''' form closes.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            ds_O.Clear()
            dta_O.Fill(ds_O, "Define_OneSarFasl")
            ds_C.Clear()
            dta_C.Fill(ds_C, "Define_SarFasl")
            FillOneGroup()

        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "DefineOtherSarFasl", "RefreshBank")
            Me.Close()
        End Try
       
    End Sub
    ''' <summary>
    ''' Each of these toolbar buttons reloads both tables.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        RefreshBank()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        RefreshBank()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        RefreshBank()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        RefreshBank()
    End Sub
    ''' <summary>
    ''' Only while the second tab is browsing, and Add is enabled, a new TxtOneId value from moving
    ''' through bs_C is turned into the parent's name in the combo. In edit mode the combo keeps
    ''' what the user picks. Text that cannot convert to an Id, such as the empty value of a new
    ''' row, lands in the catch, which clears the combo.
    ''' </summary>
    Private Sub TxtOstanId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOneId.TextChanged
        Try
            If BtnAddCity.Enabled = True Then
                CmbOneId.Text = GetNamOne(TxtOneId.Text)
            End If

        Catch ex As Exception
            CmbOneId.Text = ""
        End Try
       
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshBank()
    End Sub
    ''' <summary>
    ''' The navigators pass their keys to getkey, so the shortcuts also work while a navigator has
    ''' focus.
    ''' </summary>
    Private Sub BN1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BN1.KeyDown
        getkey(e)
    End Sub


    Private Sub BN2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BN2.KeyDown
        getkey(e)
    End Sub

    Private Sub BN3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        getkey(e)
    End Sub


    ''' <summary>
    ''' Enter moves to the reference combo. The key then also goes to getkey, so function keys work
    ''' from the description box.
    ''' </summary>
    Private Sub TxtDisc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDisc.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbRefrence.Focus()


        End If
        getkey(e)
    End Sub
    ''' <summary>
    ''' Any key opens the reference list, and Enter moves focus to Save.
    ''' </summary>
    Private Sub CmbRefrence_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbRefrence.KeyDown
        If Not CmbRefrence.DroppedDown Then
            CmbRefrence.DroppedDown = True
        End If
        If e.KeyCode = Keys.Enter Then
            BtnSaveCity.Focus()


        End If


    End Sub
    Private Sub Txtallmoney_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            BtnSaveCity.Focus()


        End If
    End Sub
End Class
