' Shows the movement history of one chosen goods item in DGV, optionally narrowed by batch,
' secondary batch (SerialNumber), Anbar and a date range, and prints it. The goods, batch,
' secondary batch and Anbar pickers each open a dialog, read the choice back from shared module
' variables, then call BtnMoein_Click. BtnMoein_Click checks the filters and calls RefreshBank.
' RefreshBank builds SQL filter fragments, hands them to SetMoein to fill the grid, then sums the
' grid columns into the totals text boxes and colours rows. BtnReport_Click copies those totals
' and dt into FrmPrint and shared variables before showing the print dialog, so it depends on a
' refresh having run first.
Partial Public Class Kardex_Kala_Exp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handed to FrmPrint.DtMoeinKardex as the print data in BtnReport_Click.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Shows the sum of Cln_SumjozBatch. RefreshBank gives it the same colour as TxtSumKolBatch.
    ''' </summary>
    Friend WithEvents TxtSumJozBatch As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows the sum of Cln_SumKolBatch. RefreshBank colours it blue when that sum is zero or more
    ''' and PaleVioletRed when it is negative.
    ''' </summary>
    Friend WithEvents TxtSumKolBatch As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the secondary batch picked in FrmSecondaryBatchlist. While ChksecondaryBatch is
    ''' checked, RefreshBank matches it against SerialNumber.
    ''' </summary>
    Friend WithEvents TxtBoxSecondaryBatch As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Enabled only while ChkPart is checked. Unchecking ChkPart also unchecks this box and clears
    ''' its value.
    ''' </summary>
    Friend WithEvents ChksecondaryBatch As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAnbarNam As System.Windows.Forms.TextBox
    Friend WithEvents ChkAnbar As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' RefreshBank reads this with Val, so "12" gives " And IdAnbar = 12" and empty or non-numeric
    ''' text gives IdAnbar = 0.
    ''' </summary>
    Friend WithEvents TxtIdAnbar As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Enabled state decides whether a grid double-click calls BtnShowSanad_Click.
    ''' </summary>
    Friend WithEvents BtnShowSanad As System.Windows.Forms.Button
    ''' <summary>
    ''' After a refresh, this cell on the last row becomes the current cell.
    ''' </summary>
    Friend WithEvents Cln_Disc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Discount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_InJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OutKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OutJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolMandeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozMandeh As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Row type code read by RefreshBank: 0, 1, 4 and 5 feed the In discount totals, 8 is
    ''' highlighted and left out of the Out discount sum, and 6 rows are centred and coloured by
    ''' sign.
    ''' </summary>
    Friend WithEvents Cln_Pre As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Summed by RefreshBank; the total goes to both TxtSumKolBatch and TxtKolMandeh.
    ''' </summary>
    Friend WithEvents Cln_SumKolBatch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SumjozBatch As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Key map used by the form's KeyDown handlers. F1 opens the Kardex topic of Help.chm from the
    ''' startup folder, F2 and F3 press their buttons only when those are enabled, F5 refreshes
    ''' whatever BtnMoein's state, and Escape closes the form.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Kardex.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnMoein.Enabled = True Then BtnMoein_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnReport.Enabled = True Then BtnReport_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            BtnMoein_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds filter fragments from the check boxes and lets SetMoein fill DGV. It then walks every
    ''' grid row once to total quantities and discounts into the text boxes. Any exception is passed
    ''' to GetError and closes the form.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            Dim stTmp As String = ""
            Dim stTmp2 As String = ""
            Dim TxtAnbarWhere = ""
            ' stTmp and stTmp2 start with the same Batch condition. Only stTmp later gets the
            ' SerialNumber condition, so SetMoein receives one string with it and one without.
            If ChkPart.Checked Then
                ' Doubling single quotes keeps the typed text inside the N'...' literal, e.g. ab'c
                ' becomes ab''c.
                stTmp = " AND (Batch =N'" & TxtIdPart.Text.Replace("'", "''") & "')"
                stTmp2 = " AND (Batch =N'" & TxtIdPart.Text.Replace("'", "''") & "')"
            End If
            If ChksecondaryBatch.Checked Then
                stTmp &= " AND (SerialNumber=N'" & TxtBoxSecondaryBatch.Text.Replace("'", "''") & "') "
            End If
            If ChkAnbar.Checked Then TxtAnbarWhere = " And IdAnbar = " & Val(TxtIdAnbar.Text)
            ' This check comes before the form is disabled, so with no goods id the form stays
            ' enabled and the grid keeps its rows.
            If String.IsNullOrEmpty(TxtIdName.Text) Then Exit Sub
            ' The form stays disabled through loading and summing and is re-enabled at the end of
            ' the Try. On an exception the Catch closes the form instead.
            Me.Enabled = False
            SetMoein(TxtIdName.Text, stTmp, stTmp2, TxtAnbarWhere)
            Dim TmpInKol As Double = 0
            Dim TmpInJoz As Double = 0
            Dim TmpOutKol As Double = 0
            Dim TmpOutJoz As Double = 0
            Dim TmpKolMandeh As Double = 0
            Dim TmpJozMandeh As Double = 0
            Dim TmpInDiscount As Double = 0
            Dim TmpOutDiscount As Double = 0
            Dim TmpKolInDiscount As Double = 0
            Dim TmpJozInDiscount As Double = 0
            Dim TmpKolOutDiscount As Double = 0
            Dim TmpJozOutDiscount As Double = 0
            Dim TmpSumKolBatch As Double = 0
            Dim TmpSumjozBatch As Double = 0
            ' Single pass over all rows. Each cell goes through CDbl, so a DBNull or non-numeric
            ' cell throws and ends in the Catch.
            For I As Integer = 0 To DGV.RowCount - 1
                TmpInKol += CDbl(DGV.Item("Cln_InKol", I).Value)
                TmpInJoz += CDbl(DGV.Item("Cln_InJoz", I).Value)
                TmpOutKol += CDbl(DGV.Item("Cln_OutKol", I).Value)
                TmpOutJoz += CDbl(DGV.Item("Cln_OutJoz", I).Value)
                TmpSumKolBatch += CDbl(DGV.Item("Cln_SumKolBatch", I).Value)
                TmpSumjozBatch += CDbl(DGV.Item("Cln_SumjozBatch", I).Value)
                TmpKolMandeh += CDbl(DGV.Item("Cln_KolMandeh", I).Value)
                TmpJozMandeh += CDbl(DGV.Item("Cln_JozMandeh", I).Value)
                ' Codes 0, 1, 4 and 5 take the first branch. Every other code, including 6 and 8,
                ' takes the Else branch.
                If (DGV.Item("Cln_Pre", I).Value = 0 Or DGV.Item("Cln_Pre", I).Value = 1 Or DGV.Item("Cln_Pre", I).Value = 4) Or DGV.Item("Cln_Pre", I).Value = 5 Then
                    'ورود
                    If CDbl(DGV.Item("Cln_Discount", I).Value) > 0 Then
                        TmpInDiscount += CDbl(DGV.Item("Cln_Discount", I).Value)
                        TmpKolInDiscount += CDbl(DGV.Item("Cln_InKol", I).Value)
                        TmpJozInDiscount += CDbl(DGV.Item("Cln_InJoz", I).Value)
                    End If
                Else
                    'خروج
                    If CDbl(DGV.Item("Cln_Discount", I).Value) > 0 Then
                        ' Code 8 rows turn light blue and add nothing to TmpOutDiscount. Their Out
                        ' quantities still count toward the discounted Out totals below.
                        If DGV.Item("Cln_Pre", I).Value = 8 Then
                            DGV.Rows(I).DefaultCellStyle.BackColor = Color.LightSkyBlue
                            TmpOutDiscount += 0
                        Else
                            TmpOutDiscount += CDbl(DGV.Item("Cln_Discount", I).Value)
                        End If
                        TmpKolOutDiscount += CDbl(DGV.Item("Cln_OutKol", I).Value)
                        TmpJozOutDiscount += CDbl(DGV.Item("Cln_OutJoz", I).Value)
                    End If
                End If
                ' Code 6 rows are centred and coloured by their own Cln_SumKolBatch: blue for zero
                ' or more, PaleVioletRed for negative.
                If DGV.Item("Cln_Pre", I).Value = 6 Then
                    DGV.Rows(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    If DGV.Item("Cln_SumKolBatch", I).Value >= 0 Then
                        DGV.Rows(I).DefaultCellStyle.ForeColor = Color.Blue
                    Else
                        DGV.Rows(I).DefaultCellStyle.ForeColor = Color.PaleVioletRed
                    End If
                End If
            Next
            ' Scrolls to the last row and selects it so the newest line is in view. With no rows
            ' the loop never ran, so the resets in the Else keep these totals at zero.
            If DGV.RowCount > 0 Then
                DGV.FirstDisplayedScrollingRowIndex = DGV.RowCount - 1
                DGV.CurrentCell = DGV.Rows(DGV.RowCount - 1).Cells("Cln_Disc")
            Else
                TmpKolMandeh = 0
                TmpJozMandeh = 0
                TmpInDiscount = 0
                TmpOutDiscount = 0
            End If

            ' ToString follows the current culture. The point-to-slash swap shows 2.5 as 2/5 only
            ' where that culture writes a point. BtnReport_Click copies these strings unchanged.
            TxtInKol.Text = TmpInKol.ToString().Replace(".", "/")
            TxtInJoz.Text = TmpInJoz.ToString().Replace(".", "/")
            TxtOutKol.Text = TmpOutKol.ToString().Replace(".", "/")
            TxtOutJoz.Text = TmpOutJoz.ToString().Replace(".", "/")
            ' The Mandeh boxes take the batch-sum totals, the same numbers written to
            ' TxtSumKolBatch and TxtSumJozBatch below.
            TxtKolMandeh.Text = TmpSumKolBatch.ToString().Replace(".", "/")
            TxtJozMandeh.Text = TmpSumjozBatch.ToString().Replace(".", "/")
            ' A positive discount total is rounded by FormatNumber to no decimals; otherwise the
            ' box shows 0. BtnReport_Click reads both boxes back with CDbl.
            TxtInDiscount.Text = IIf(TmpInDiscount > 0, FormatNumber(TmpInDiscount, 0), 0)
            TxtOutDiscount.Text = IIf(TmpOutDiscount > 0, FormatNumber(TmpOutDiscount, 0), 0)
            TxtKolInDiscount.Text = TmpKolInDiscount.ToString().Replace(".", "/")
            TxtJozInDiscount.Text = TmpJozInDiscount.ToString().Replace(".", "/")
            TxtKolOutDiscount.Text = TmpKolOutDiscount.ToString().Replace(".", "/")
            TxtJozOutDiscount.Text = TmpJozOutDiscount.ToString().Replace(".", "/")
            TxtSumJozBatch.Text = TmpSumjozBatch.ToString().Replace(".", "/")
            TxtSumKolBatch.Text = TmpSumKolBatch.ToString().Replace(".", "/")
            ' The colour follows only the Kol batch sum, and the Joz box copies it.
            If TmpSumKolBatch >= 0 Then
                TxtSumKolBatch.ForeColor = Color.Blue
                TxtSumJozBatch.ForeColor = Color.Blue
            Else
                TxtSumKolBatch.ForeColor = Color.PaleVioletRed
                TxtSumJozBatch.ForeColor = Color.PaleVioletRed
            End If
            Me.Enabled = True
        Catch ex As Exception
            ' Logs the message and stack trace under this form and method name. The form then
            ' closes rather than staying disabled.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_kala_Exp", "RefreshBank")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Handles three buttons and is also called with Nothing from keys and pickers, so it never
    ''' reads sender or e. It stops at the first failed check before refreshing and logging.
    ''' </summary>
    Private Sub BtnMoein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, BtnMoein.Click, Button3.Click
        If String.IsNullOrEmpty(TxtIdName.Text.Trim) Or String.IsNullOrEmpty(TxtName.Text.Trim) Then
            MessageBox.Show(" کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtName.Focus() : Exit Sub
        End If
        If ChkTime.Checked = True Then
            ' With the time limit on, at least one bound is needed. Ticking ChkTaDate runs its
            ' handler, which fills FarsiDate2 with today's date, then the method stops so the user
            ' presses again.
            If Not ChkAzDate.Checked And Not ChkTaDate.Checked Then
                MessageBox.Show(" محدوده زمانی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ChkTaDate.Checked = True
                Exit Sub
            End If
            If ChkAzDate.Checked And ChkTaDate.Checked Then
                ' This compares ThisText as strings. It orders dates correctly only when both use
                ' the same fixed-width year/month/day text.
                If FarsiDate1.ThisText > FarsiDate2.ThisText Then
                    MessageBox.Show(" محدوده زمانی اشتباه است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        End If
        If ChkPart.Checked Then
            If String.IsNullOrEmpty(TxtIdPart.Text) Or String.IsNullOrEmpty(TxtPart.Text) Then
                MessageBox.Show(StrLabelBatchNam & "  را وارد کنید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtPart.Focus() : Exit Sub
            End If
        End If
        RefreshBank()
        ' Runs after RefreshBank returns, including when an exception there has already closed the
        ' form.
        TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), StrLabelBatchNam & "کاردکس کالا دارای ", "نمایش کاردکس ", StrLabelBatchNam & "  نمایش کاردکس کالای درای  :" & TxtName.Text, "")
    End Sub
    ''' <summary>
    ''' Refused for users with DoNotShowFeBuy. It repeats BtnMoein_Click's checks and also needs at
    ''' least one grid row, but it prints the current grid and totals without refreshing them.
    ''' </summary>
    Private Sub BtnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, BtnReport.Click, Button4.Click
        If DoNotShowFeBuy = True Then
            MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If String.IsNullOrEmpty(TxtIdName.Text.Trim) Or String.IsNullOrEmpty(TxtName.Text.Trim) Then
            MessageBox.Show(" کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtName.Focus() : Exit Sub
        End If
        If ChkTime.Checked = True Then
            If Not ChkAzDate.Checked And Not ChkTaDate.Checked Then
                MessageBox.Show(" محدوده زمانی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ChkTaDate.Checked = True
                Exit Sub
            End If
            If ChkAzDate.Checked And ChkTaDate.Checked Then
                If FarsiDate1.ThisText > FarsiDate2.ThisText Then
                    MessageBox.Show(" محدوده زمانی اشتباه است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        End If
        If ChkPart.Checked Then
            If String.IsNullOrEmpty(TxtIdPart.Text) Or String.IsNullOrEmpty(TxtPart.Text) Then
                MessageBox.Show(StrLabelBatchNam & " را وارد کنید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtPart.Focus() : Exit Sub
            End If
        End If
        If Not DGV.RowCount > 0 Then
            TxtName.Focus() : Exit Sub
        End If

        ' FrmPrint reads its data and totals from FrmPrint.DtMoeinKardex and shared module
        ' variables, so this block must run before ShowDialog. Whatever their names, these
        ' variables carry the text-box values, e.g. TmpTell1 carries TxtKolMandeh.
        FrmPrint.DtMoeinKardex = dt
        Tmp_Namkala = TxtGroup.Text & "-" & TxtName.Text.Trim
        TmpTell1 = TxtKolMandeh.Text
        TmpTell2 = TxtJozMandeh.Text
        Tmp_String1 = TxtInKol.Text
        TmpAddress = TxtInJoz.Text
        TmpVahed = TxtOutKol.Text
        Tmp_String2 = TxtOutJoz.Text
        ' Net discount, e.g. 1500 in and 500 out gives 1000. Both boxes hold numbers written by
        ' RefreshBank, either 0 or FormatNumber output.
        Tmp_Mon = CDbl(TxtInDiscount.Text) - CDbl(TxtOutDiscount.Text)
        tc1 = CDbl(TxtInDiscount.Text)
        tc2 = TxtKolInDiscount.Text
        tc3 = TxtJozInDiscount.Text
        namAnbar = CDbl(TxtOutDiscount.Text)
        namAnbar2 = TxtKolOutDiscount.Text
        DiscFactor = TxtJozOutDiscount.Text
        ' Tmp_OneGroup and Tmp_TwoGroup carry the report header. Without a time limit there is
        ' only the batch label. With one, they carry the from date, then the to date, with the
        ' batch label after the to date or alone when there is no to date.
        If ChkTime.Checked = False Then
            Tmp_OneGroup = ""
            If ChkPart.Checked = False Then
                Tmp_TwoGroup = ""
            Else
                Tmp_TwoGroup = "      " & StrLabelBatchNam & TxtPart.Text
            End If
        Else

            Tmp_OneGroup = If(ChkAzDate.Checked, FarsiDate1.ThisText, "")

            If ChkPart.Checked = False Then
                Tmp_TwoGroup = If(ChkTaDate.Checked, FarsiDate2.ThisText, "")
            Else
                Tmp_TwoGroup = If(ChkTaDate.Checked, FarsiDate2.ThisText & "      " & StrLabelBatchNam & TxtPart.Text, "      " & StrLabelBatchNam & TxtPart.Text)
            End If
        End If
        TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), "کاردکس کالا دارای " & StrLabelBatchNam, "چاپ گزارش", "چاپ گزارش کاردکس کالای دارای  :" & StrLabelBatchNam & TxtName.Text, "")
        ' ExpState and PartNumber choose the report layout. Any other combination leaves
        ' FrmPrint.CHoose at its previous value.
        If ExpState = 0 And PartNumber = 1 Then
            FrmPrint.CHoose = "KALABATCH"
        ElseIf ExpState = 1 And PartNumber = 0 Then
            FrmPrint.CHoose = "KARDEXKALA_EXP"

        End If

        FrmPrint.ShowDialog()

    End Sub
    ''' <summary>
    ''' Unchecking clears the batch fields and also unchecks, clears and disables the secondary
    ''' batch, so no SerialNumber filter can stay on without a batch.
    ''' </summary>
    Private Sub ChkPart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPart.CheckedChanged
        If ChkPart.Checked = True Then
            TxtPart.Enabled = True
            ChksecondaryBatch.Enabled = True
            TxtPart.Focus()
        Else
            TxtPart.Text = ""
            TxtIdPart.Text = ""
            TxtPart.Enabled = False
            ChksecondaryBatch.Enabled = False
            ChksecondaryBatch.Checked = False
            TxtBoxSecondaryBatch.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Enter refreshes here. KeyPress ignores Enter, so only other keys open the batch picker.
    ''' </summary>
    Private Sub TxtPart_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPart.KeyDown
        If e.KeyCode = Keys.Enter Then BtnMoein_Click(Nothing, Nothing)
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Any other typed character opens FrmBatchList for the chosen goods and is swallowed through
    ''' e.Handled. The pick comes back in NamBatchForKala and IdBatchForKala. Exceptions are caught
    ''' and dropped.
    ''' </summary>
    Private Sub TxtPart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPart.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
            ' Without a chosen goods item, the batch filter is switched off, and
            ' ChkPart_CheckedChanged then clears and disables the batch fields.
            If String.IsNullOrEmpty(TxtIdName.Text.Trim) Or String.IsNullOrEmpty(TxtName.Text.Trim) Then
                MessageBox.Show("هیچ کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtPart.Clear()
                ChkPart.Checked = False
                TxtName.Focus()
                Exit Sub
            End If
            IdKala = TxtIdName.Text
            Dim Frm As New FrmBatchList
            Frm.TxtIdKalaBatch.Text = TxtIdName.Text
            Frm.ShowDialog()
            Frm.Dispose()
            e.Handled = True
            TxtPart.Focus()
            ' An empty name means nothing was picked, so both batch boxes are emptied and no
            ' refresh runs.
            If NamBatchForKala <> "" Then
                TxtPart.Text = NamBatchForKala
                TxtIdPart.Text = IdBatchForKala
                BtnMoein_Click(Nothing, Nothing)
            Else
                TxtPart.Text = ""
                TxtIdPart.Text = ""
            End If
        Catch ex As Exception
            Dim asd = "0"
        End Try
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TxtPart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPart.TextChanged

    End Sub
    Private Sub Button1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Each date control forwards both its KeyDown and its KeyDowned events to GetKey.
    ''' </summary>
    Private Sub FarsiDate1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FarsiDate1.KeyDown
        GetKey(e)
    End Sub
    Private Sub FarsiDate2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FarsiDate2.KeyDown
        GetKey(e)
    End Sub
    Private Sub FarsiDate1_KeyDowned(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FarsiDate1.KeyDowned
        GetKey(e)
    End Sub
    Private Sub FarsiDate2_KeyDowned(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FarsiDate2.KeyDowned
        GetKey(e)
    End Sub
    Private Sub FarsiDate1_TextChanging(ByVal sender As System.Object, ByVal e As String) Handles FarsiDate1.TextChanging
    End Sub
    Private Sub FarsiDate2_TextChanging(ByVal sender As System.Object, ByVal e As String) Handles FarsiDate2.TextChanging
    End Sub
    ''' <summary>
    ''' Unchecking also empties the value, so re-checking starts with no secondary batch.
    ''' </summary>
    Private Sub ChksecondaryBatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChksecondaryBatch.CheckedChanged

        If ChksecondaryBatch.Checked = True Then
            TxtBoxSecondaryBatch.Enabled = True
        Else
            TxtBoxSecondaryBatch.Clear()
            TxtBoxSecondaryBatch.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Needs a goods item and a batch name, which are passed to FrmSecondaryBatchlist; its choice
    ''' returns in secondaryIdBatchForKala. If either is missing, ChkPart is unchecked, and its
    ''' handler then clears and disables this box as well.
    ''' </summary>
    Private Sub TxtBoxSecondaryBatch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBoxSecondaryBatch.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
            If String.IsNullOrEmpty(TxtIdName.Text.Trim) Or String.IsNullOrEmpty(TxtName.Text.Trim) Or String.IsNullOrEmpty(TxtPart.Text) Then
                MessageBox.Show("هیچ کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtPart.Clear()
                ChkPart.Checked = False
                TxtName.Focus()
                Exit Sub
            End If
            Dim Frm As New FrmSecondaryBatchlist
            Frm.TxtIdKalaBatch.Text = TxtIdName.Text
            Frm.TxtBatch.Text = TxtPart.Text
            Frm.ShowDialog()
            Frm.Dispose()
            e.Handled = True
            TxtPart.Focus()
            ' A pick triggers a refresh with the SerialNumber filter. An empty result just clears
            ' the box.
            If secondaryIdBatchForKala <> "" Then
                TxtBoxSecondaryBatch.Text = secondaryIdBatchForKala
                BtnMoein_Click(Nothing, Nothing)
            Else
                TxtBoxSecondaryBatch.Text = ""
            End If
        Catch ex As Exception
            Dim asd = "0"
        End Try
    End Sub


    ''' <summary>
    ''' The typed character seeds Anbar_List's search. The choice comes back through the same
    ''' Tmp_Namkala and IdKala variables that the goods picker uses, so after a pick they hold Anbar
    ''' values.
    ''' </summary>
    Private Sub TxtAnbarNam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAnbarNam.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Dim Frm As New Anbar_List
        Frm.TxtSearch.Text = e.KeyChar
        Frm.ShowDialog()
        Frm.Dispose()
        e.Handled = True
        TxtAnbarNam.Focus()
        If Tmp_Namkala <> "" Then
            TxtIdAnbar.Text = IdKala
            TxtAnbarNam.Text = Tmp_Namkala
            BtnMoein_Click(Nothing, Nothing)
        Else
            TxtIdAnbar.Text = ""
            TxtAnbarNam.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Checking only enables and focuses the name box and waits for a pick. Unchecking clears the
    ''' Anbar fields and refreshes at once, so the grid loses the IdAnbar condition.
    ''' </summary>
    Private Sub ChkAnbar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAnbar.CheckedChanged
        If ChkAnbar.Checked Then
            TxtAnbarNam.Enabled = True
            TxtAnbarNam.Focus()
        Else
            TxtAnbarNam.Enabled = False : TxtAnbarNam.Text = "" : TxtIdAnbar.Text = ""
            BtnMoein_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Any change to this box reloads the kardex through BtnMoein_Click, with that method's checks.
    ''' </summary>
    Private Sub ChBoxBaseOnTransfer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBoxBaseOnTransfer.CheckedChanged
        BtnMoein_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Double-clicking a row acts like BtnShowSanad only while that button is enabled.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If BtnShowSanad.Enabled Then BtnShowSanad_Click(Nothing, Nothing)
    End Sub


    Private Sub ChkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTime.CheckedChanged
        ' As in FrmGardeshKala: turning the time limit off unchecks and clears both dates.
        If ChkTime.Checked Then
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
            FarsiDate1.Enabled = True
            FarsiDate2.Enabled = True
        Else
            ChkAzDate.Enabled = False
            ' Unchecking the date boxes also runs their handlers, which disable and empty
            ' FarsiDate1 and FarsiDate2; the lines below repeat that.
            ChkTaDate.Checked = False
            ChkAzDate.Checked = False
            ChkTaDate.Enabled = False
            FarsiDate1.Enabled = False
            FarsiDate2.Enabled = False
            FarsiDate1.ThisText = ""
            FarsiDate2.ThisText = ""
        End If
    End Sub
    ''' <summary>
    ''' Checking seeds FarsiDate1 with GetDate(0) as a starting value. Unchecking empties it, and
    ''' BtnReport_Click then leaves the from part of the header blank.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked Then
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate1.Enabled = True
            FarsiDate1.Focus()
        Else
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = ""
        End If
    End Sub
    ''' <summary>
    ''' Same as ChkAzDate for the upper bound. BtnMoein_Click ticks this box itself when the time
    ''' limit has no bound.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked Then
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.Focus()
        Else
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = ""
        End If
    End Sub
    Private Sub TxtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtName.KeyDown
        ' Delete clears both the goods name and its id, so refresh and print are refused until a
        ' new pick.
        If e.KeyCode = Keys.Delete Then
            TxtName.Text = ""
            TxtIdName.Text = ""
        End If
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Any key other than Enter opens the goods picker, as TxtPart does for batches; a pick
    ''' refreshes the kardex.
    ''' </summary>
    Private Sub TxtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        ' Using disposes the picker after ShowDialog. Its choice survives in Tmp_Namkala and
        ' IdKala.
        Using kala As New Kala_List
            kala.TxtSearch.Text = e.KeyChar
            kala.ShowDialog()
        End Using
        e.Handled = True
        TxtName.Focus()
        ' Only a non-empty Tmp_Namkala counts as a pick. Otherwise the goods boxes keep their old
        ' values and nothing refreshes.
        If Tmp_Namkala <> "" Then
            TxtName.Text = Tmp_Namkala
            TxtIdName.Text = IdKala
            BtnMoein_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub DGV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Draws the caption at y 6 and each 1-based row number at its row's top, 40 pixels left of the
    ''' grid's right edge. E.g. RowIndex 0 shows 1.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brushRowPostPaint, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGV.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Same numbering as DGV, measured on DataGridView1's own width and font.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DataGridView1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DataGridView1.DefaultCellStyle.Font, brushRowPostPaint, DataGridView1.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DataGridView1.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DataGridView1.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
    Private Sub DataGridView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Same numbering as DGV, measured on DataGridView2's own width and font.
    ''' </summary>
    Private Sub DataGridView2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView2.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DataGridView2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DataGridView2.DefaultCellStyle.Font, brushRowPostPaint, DataGridView2.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DataGridView2.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DataGridView2.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

End Class
