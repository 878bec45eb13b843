' Recomputes insurance amounts for each named personnel row in the DGV grid, writes the formatted
' results back into the cells, and sums them into the footer text boxes. Ending a cell edit or
' changing the benefit checkbox runs CalculateMoney. After a cell edit, edits to the two date
' columns are then checked by DateFormat, and a rejected date is cleared. BtnSelectList opens
' FrmBimehManagement as a picker, loads the chosen list through ShowItemTamin, then restores the
' date text and calls GetMonth with it. GetRateBimeh reads a company rate over the shared
' ConectionBank, opening and closing it around the query.
Imports FarsiDate
Imports System.Data.SqlClient
Imports System.Data
Partial Public Class FrmAdd_EditeBimehManagement
    Inherits System.Windows.Forms.Form

#Region "ComputeRateField"

    ''' <summary>
    ''' Recomputes every named row in dependency order and then refills the footer totals. Daily pay
    ''' gives monthly salary, salary plus benefit gives Total_Mon, Total_Mon gives the three shares,
    ''' and the shares give MonBimeh. Reordering these steps would feed stale cell values forward.
    ''' Any exception ends the pass and is reported through GetError; the totals from the last
    ''' successful run stay.
    ''' </summary>
    Private Sub CalculateMoney()
        Try
            ' Every accumulator starts at zero on each pass, so the footer reflects only the rows
            ' present now.
            Dim countPersonel As Long = 0
            Dim TotalDay As Long = 0
            Dim SumSalaryDay As Double = 0
            Dim SumSalaryMonth As Double = 0
            Dim SumBenefitMonth As Double = 0
            Dim SumBenefitNotIncluded As Double = 0
            Dim SumTotal_Mon As Double = 0
            Dim SumpersonnelBimeh As Double = 0
            Dim SumOwnerBimeh As Double = 0
            Dim SumInactionBimeh As Double = 0
            Dim SumMonBimeh As Double = 0

            ' A row whose Cln_PersonnelName is empty is skipped entirely: its cells are not
            ' rewritten and it adds nothing to any count or sum.
            For i As Integer = 0 To DGV.Rows.Count - 1
                If DGV.Item("Cln_PersonnelName", i).Value <> "" Then

                    ' A blank day count or daily pay is replaced by 0, so the CDbl calls below get
                    ' a number.
                    DGV("Cln_Total_Day", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_Total_Day", i).Value), 0, DGV.Item("Cln_Total_Day", i).Value)
                    DGV("Cln_salaryDay", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_salaryDay", i).Value), 0, DGV.Item("Cln_salaryDay", i).Value)
                    ' Monthly salary is days times daily pay, with thousands separators. For
                    ' example, 30 × 1500000 gives "45,000,000". The "###,###" pattern turns 0 into
                    ' an empty string, so the next line writes 0 back.
                    DGV("Cln_salaryMonth", i).Value = Format((If(String.IsNullOrEmpty(DGV.Item("Cln_Total_Day", i).Value), 0, CDbl(DGV.Item("Cln_Total_Day", i).Value)) * If(String.IsNullOrEmpty(DGV.Item("Cln_salaryDay", i).Value), 0, CDbl(DGV.Item("Cln_salaryDay", i).Value))), "###,###")
                    DGV("Cln_salaryMonth", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_salaryMonth", i).Value), 0, DGV.Item("Cln_salaryMonth", i).Value)

                    ' The benefit is recomputed only while the checkbox is ticked. Otherwise
                    ' whatever value the cell already holds feeds Total_Mon unchanged.
                    If ChkCalculationBenefits.Checked = True Then
                        ' SelectedIndex + 1 is taken as the month number. Months 1 to 6 divide the
                        ' days by 31, month 12 by 29, and the rest by 30. For example, 15 days in
                        ' month 3 gives Floor(15 / 30 × 23000000) = 11,500,000.
                        If CmboListMon.SelectedIndex + 1 <= 6 Then
                            DGV("Cln_BenefitMonth", i).Value = Format((Math.Floor(If(String.IsNullOrEmpty(DGV.Item("Cln_Total_Day", i).Value), 0, DGV.Item("Cln_Total_Day", i).Value) / 31 * 23000000)), "###,###")
                        ElseIf CmboListMon.SelectedIndex + 1 = 12 Then
                            DGV("Cln_BenefitMonth", i).Value = Format((Math.Floor(If(String.IsNullOrEmpty(DGV.Item("Cln_Total_Day", i).Value), 0, DGV.Item("Cln_Total_Day", i).Value) / 29 * 23000000)), "###,###")
                        Else
                            DGV("Cln_BenefitMonth", i).Value = Format((Math.Floor(If(String.IsNullOrEmpty(DGV.Item("Cln_Total_Day", i).Value), 0, DGV.Item("Cln_Total_Day", i).Value) / 30 * 23000000)), "###,###")
                        End If

                        ' A zero benefit is formatted as an empty string, so it is written back as
                        ' 0.
                        DGV("Cln_BenefitMonth", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_BenefitMonth", i).Value), 0, DGV.Item("Cln_BenefitMonth", i).Value)
                    End If

                    ' Total_Mon adds the two cells as they now stand, which are comma-grouped
                    ' text. It relies on CDbl reading the group separators that Format inserted.
                    DGV("Cln_Total_Mon", i).Value = Format((If(String.IsNullOrEmpty(DGV.Item("Cln_salaryMonth", i).Value), 0, CDbl(DGV.Item("Cln_salaryMonth", i).Value)) + If(String.IsNullOrEmpty(DGV.Item("Cln_BenefitMonth", i).Value), 0, CDbl(DGV.Item("Cln_BenefitMonth", i).Value))), "###,###")
                    DGV("Cln_Total_Mon", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_Total_Mon", i).Value), 0, DGV.Item("Cln_Total_Mon", i).Value)

                    ' Each share is Floor(percent × Total_Mon / 100). For example, 7 and
                    ' 50,000,000 give 3,500,000. The owner and inaction shares below follow the
                    ' same rule with DarsadO and DarsadIn.
                    DGV("Cln_personnelBimeh", i).Value = Format(Math.Floor(If(String.IsNullOrEmpty(DGV.Item("Cln_DarsadP", i).Value), 0, CDbl(DGV.Item("Cln_DarsadP", i).Value)) * If(String.IsNullOrEmpty(DGV("Cln_Total_Mon", i).Value), 0, CDbl(DGV("Cln_Total_Mon", i).Value)) / 100), "###,###")
                    DGV("Cln_personnelBimeh", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_personnelBimeh", i).Value), 0, DGV.Item("Cln_personnelBimeh", i).Value)

                    DGV("Cln_OwnerBimeh", i).Value = Format(Math.Floor(If(String.IsNullOrEmpty(DGV.Item("Cln_DarsadO", i).Value), 0, CDbl(DGV.Item("Cln_DarsadO", i).Value)) * If(String.IsNullOrEmpty(DGV("Cln_Total_Mon", i).Value), 0, CDbl(DGV("Cln_Total_Mon", i).Value)) / 100), "###,###")
                    DGV("Cln_OwnerBimeh", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_OwnerBimeh", i).Value), 0, DGV.Item("Cln_OwnerBimeh", i).Value)

                    DGV("Cln_InactionBimeh", i).Value = Format(Math.Floor(If(String.IsNullOrEmpty(DGV.Item("Cln_DarsadIn", i).Value), 0, CDbl(DGV.Item("Cln_DarsadIn", i).Value)) * If(String.IsNullOrEmpty(DGV("Cln_Total_Mon", i).Value), 0, CDbl(DGV("Cln_Total_Mon", i).Value)) / 100), "###,###")
                    DGV("Cln_InactionBimeh", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_InactionBimeh", i).Value), 0, DGV.Item("Cln_InactionBimeh", i).Value)

                    ' MonBimeh adds the three shares after each has been floored separately, so it
                    ' can be slightly lower than flooring the summed percentages applied once.
                    DGV("Cln_MonBimeh", i).Value = Format(Math.Floor(If(String.IsNullOrEmpty(DGV.Item("Cln_personnelBimeh", i).Value), 0, CDbl(DGV.Item("Cln_personnelBimeh", i).Value)) + If(String.IsNullOrEmpty(DGV("Cln_OwnerBimeh", i).Value), 0, CDbl(DGV("Cln_OwnerBimeh", i).Value)) + If(String.IsNullOrEmpty(DGV("Cln_InactionBimeh", i).Value), 0, CDbl(DGV("Cln_InactionBimeh", i).Value))), "###,###")
                    DGV("Cln_MonBimeh", i).Value = If(String.IsNullOrEmpty(DGV.Item("Cln_MonBimeh", i).Value), 0, DGV.Item("Cln_MonBimeh", i).Value)

                    countPersonel += 1
                    ' The sums read back the cell text written above. Cln_BenefitNotIncluded is
                    ' only summed here, never computed, and its check is the only one that also
                    ' accepts Nothing.
                    TotalDay += If(DGV("Cln_Total_Day", i).Value Is DBNull.Value Or DGV("Cln_Total_Day", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_Total_Day", i).Value))
                    SumSalaryDay += If(DGV("Cln_salaryDay", i).Value Is DBNull.Value Or DGV("Cln_salaryDay", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_salaryDay", i).Value))
                    SumSalaryMonth += If(DGV("Cln_salaryMonth", i).Value Is DBNull.Value Or DGV("Cln_salaryMonth", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_salaryMonth", i).Value))
                    SumBenefitMonth += If(DGV("Cln_BenefitMonth", i).Value Is DBNull.Value Or DGV("Cln_BenefitMonth", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_BenefitMonth", i).Value))
                    SumBenefitNotIncluded += If(DGV("Cln_BenefitNotIncluded", i).Value Is Nothing OrElse DGV("Cln_BenefitNotIncluded", i).Value Is DBNull.Value OrElse DGV("Cln_BenefitNotIncluded", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_BenefitNotIncluded", i).Value))
                    SumTotal_Mon += If(DGV("Cln_Total_Mon", i).Value Is DBNull.Value Or DGV("Cln_Total_Mon", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_Total_Mon", i).Value))
                    SumpersonnelBimeh += If(DGV("Cln_personnelBimeh", i).Value Is DBNull.Value Or DGV("Cln_personnelBimeh", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_personnelBimeh", i).Value))
                    SumOwnerBimeh += If(DGV("Cln_OwnerBimeh", i).Value Is DBNull.Value Or DGV("Cln_OwnerBimeh", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_OwnerBimeh", i).Value))
                    SumInactionBimeh += If(DGV("Cln_InactionBimeh", i).Value Is DBNull.Value Or DGV("Cln_InactionBimeh", i).Value.ToString.Equals("") = True, 0, CDbl(DGV("Cln_InactionBimeh", i).Value))
                    ' Rebuilt from the three running share sums, not from the Cln_MonBimeh cells.
                    ' Both give the same figure, because each row's MonBimeh is exactly its three
                    ' shares added.
                    SumMonBimeh = SumpersonnelBimeh + SumOwnerBimeh + SumInactionBimeh

                Else

                End If
            Next
            ' The footer is filled only after the whole loop has finished.
            TxtCountPersonel.Text = countPersonel
            ' A total of three characters or fewer is shown raw, so a zero total appears as "0"
            ' instead of the empty text "###,###" would produce. For example, 1234 becomes "1,234"
            ' and 450 stays "450". The same rule is repeated for each total below.
            If TotalDay.ToString.Length > 3 Then
                TxtTotalDay.Text = Format(TotalDay, "###,###")
            Else
                TxtTotalDay.Text = TotalDay
            End If

            If SumSalaryDay.ToString.Length > 3 Then
                TxtsalaryDay.Text = Format(SumSalaryDay, "###,###")
            Else
                TxtsalaryDay.Text = SumSalaryDay
            End If

            If SumSalaryMonth.ToString.Length > 3 Then
                TxtsalaryMonth.Text = Format(SumSalaryMonth, "###,###")
            Else
                TxtsalaryMonth.Text = SumSalaryMonth
            End If

            If SumBenefitMonth.ToString.Length > 3 Then
                TxtBenefitMonth.Text = Format(SumBenefitMonth, "###,###")
            Else
                TxtBenefitMonth.Text = SumBenefitMonth
            End If

            If SumBenefitNotIncluded.ToString.Length > 3 Then
                TxtBenefitNotIncluded.Text = Format(SumBenefitNotIncluded, "###,###")
            Else
                TxtBenefitNotIncluded.Text = SumBenefitNotIncluded
            End If

            If SumTotal_Mon.ToString.Length > 3 Then
                TxtTotal_Mon.Text = Format(SumTotal_Mon, "###,###")
            Else
                TxtTotal_Mon.Text = SumTotal_Mon
            End If

            If SumpersonnelBimeh.ToString.Length > 3 Then
                TxtpersonnelBimeh.Text = Format(SumpersonnelBimeh, "###,###")
            Else
                TxtpersonnelBimeh.Text = SumpersonnelBimeh
            End If

            If SumInactionBimeh.ToString.Length > 3 Then
                TxtInactionBimeh.Text = Format(SumInactionBimeh, "###,###")
            Else
                TxtInactionBimeh.Text = SumInactionBimeh
            End If

            If SumMonBimeh.ToString.Length > 3 Then
                TxtMonBimeh.Text = Format(SumMonBimeh, "###,###")
            Else
                TxtMonBimeh.Text = SumMonBimeh
            End If

            If SumOwnerBimeh.ToString.Length > 3 Then
                TxtOwnerBimeh.Text = Format(SumOwnerBimeh, "###,###")
            Else
                TxtOwnerBimeh.Text = SumOwnerBimeh
            End If

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditeBimehManagement", "CalculateMoney")
        End Try
    End Sub

#End Region
   
    Private Sub CmbCompany_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Returns True when the stored RateBimeh for the company is positive, and False when it is
    ''' zero or negative. If no row matches, ExecuteScalar yields Nothing, which CLng turns into 0,
    ''' so the result is False. If the query or the conversion throws, for example on a DBNull rate,
    ''' the result is True.
    ''' </summary>
    Function GetRateBimeh(ByVal IdCompany As Long) As Boolean
        Try
            ' Opens the shared connection only when it is not already open.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Dim GetRate As Long
            Using cm As New SqlClient.SqlCommand("select RateBimeh from Define_CompanyTamin where id=@IdCompany", ConectionBank)
                cm.Parameters.AddWithValue("@IdCompany", IdCompany)
                GetRate = CLng(cm.ExecuteScalar)
            End Using
            ' The connection is closed after the read, even if it was already open when the
            ' function was entered. The catch path closes it too.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If GetRate > 0 Then Return True Else Return False
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        End Try
    End Function

    ''' <summary>
    ''' All rows are recalculated before the date check. A rejected date is therefore cleared after
    ''' the totals have already run, which is harmless because the date columns do not feed any
    ''' amount.
    ''' </summary>
    Private Sub DGV_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellEndEdit

        CalculateMoney()

        If e.ColumnIndex = Me.DGV.Columns("Cln_StartDate").Index Then
            ' The cell text is first passed through CurrectDateFormat with 0 and then validated.
            ' On rejection, the same column in the current row is set to an empty string.
            Dim dtstate As Boolean = DateFormat(Convert.ToString(CurrectDateFormat(CStr(DGV(Me.DGV.CurrentCell.ColumnIndex, e.RowIndex).Value), 0)))

            If dtstate = False Then
                Me.DGV("Cln_StartDate", Me.DGV.CurrentRow.Index).Value = System.String.Empty
            Else

            End If
        ElseIf e.ColumnIndex = Me.DGV.Columns("Cln_EndDate").Index Then
            ' Mirrors the start-date branch for Cln_EndDate.
            Dim dtstate As Boolean = DateFormat(Convert.ToString(CurrectDateFormat(CStr(DGV(Me.DGV.CurrentCell.ColumnIndex, e.RowIndex).Value), 0)))

            If dtstate = False Then
                Me.DGV("Cln_EndDate", Me.DGV.CurrentRow.Index).Value = System.String.Empty
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts only three "/"-separated parts, with a year of 2 or 4 characters no smaller than
    ''' 1300, a month from 1 to 12, and a day from 1 to 31. Day 31 is accepted for every month.
    ''' A non-numeric part makes it return False.
    ''' </summary>
    Private Function DateFormat(ByVal TmpDate As String) As Boolean
        Dim retSTR As Boolean = True
        ' Only the first three parts are examined, so any parts after the third are ignored.
        Dim Dd() As String = Split(TmpDate, "/")
        If Dd.Length < 3 Then
            MessageBox.Show("تاریخ وارد شده صحییح نمی باشد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            retSTR = False
            Return retSTR
        End If
        Dim y, m, d As Long
        ' The year length is tested on the text, while the 1300 floor is tested on the parsed
        ' number. For example, "1402/7/15" passes, but "02/7/15" fails because 2 is below 1300.
        If Not (Long.TryParse(Dd(0), y) AndAlso Long.TryParse(Dd(1), m) AndAlso Long.TryParse(Dd(2), d)) OrElse Not (Dd(0).Length = 2 Or Dd(0).Length = 4) OrElse y < 1300 OrElse m < 1 OrElse m > 12 OrElse d < 1 OrElse d > 31 Then
            MessageBox.Show("تاریخ  وارد شده صحییح نمی باشد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            retSTR = False
        End If
        Return retSTR
    End Function


    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        ' Answering No leaves the form open with all its edits intact.
        If MessageBox.Show("آیا برای لغو عملیات بیمه مطمئن هستید؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Me.Close()
        End If
    End Sub

#Region "Style DGV"
    ''' <summary>
    ''' Draws a fixed header label near the top right and the row's 1-based number at each row's
    ''' right edge. From 1000 rows on, the number is drawn 15 pixels further left to leave room for
    ''' more digits.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        If (DGV.RowCount < 1000) Then
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 35, 6)
                e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 35, 6)
                e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub
#End Region

    Private Sub BtnSelectList_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelectList.Click
        Try
            ' The date text is saved before the picker opens. It is restored after the dialog and
            ' any list load, and then passed to GetMonth.
            Dim TmpDate As String = TxtDate.ThisText
            Using FrmSelectList As New FrmBimehManagement

                ' Turns the management form into a picker by hiding its editing, deleting,
                ' printing and backup buttons and showing only Select and Cancel.
                FrmSelectList.BtnNew.Visible = False
                FrmSelectList.BtnEdit.Visible = False
                FrmSelectList.BtnDeleteList.Visible = False
                FrmSelectList.BtnDeletePersonnel.Visible = False
                FrmSelectList.BtnPrint.Visible = False
                FrmSelectList.BtnBackupBimeh.Visible = False

                FrmSelectList.BtnSelect.Visible = True
                FrmSelectList.btnCancel.Visible = True
                FrmSelectList.ShowDialog()
                ' state_select signals that a list was chosen. Its id goes into TxtIdList before
                ' ShowItemTamin loads it.
                If FrmSelectList.state_select = True Then
                    TxtIdList.Text = CStr(FrmSelectList.CurrentIdlist_Selected)
                    ShowItemTamin()
                End If
                FrmSelectList.BtnSelect.Visible = False
                FrmSelectList.btnCancel.Visible = False
                TxtDate.ThisText = TmpDate
                GetMonth(TxtDate.ThisText)
            End Using
        Catch ex As Exception
            ' Failures are reported through PublicFunction.GetError, with the form and handler
            ' names.
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmAdd_EditeBimehManagement", "BtnSelectList_Click")
        End Try
    End Sub

    Private Sub ChkCalculationBenefits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCalculationBenefits.CheckedChanged
        ' Once ticked, the checkbox is disabled, so benefit calculation cannot be switched off
        ' again on this form.
        If ChkCalculationBenefits.Checked = True Then
            ChkCalculationBenefits.Enabled = False
        End If
        ' Every change recalculates the grid and the totals.
        CalculateMoney()
    End Sub
End Class
