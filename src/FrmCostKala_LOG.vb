''' <summary>
''' Shows the price-change log for goods per city in a grid, lets the user narrow it by date range,
''' user, good and city, and explains the selected entry in a text box. GetListLog loads the log
''' once into Dt_LOG and binds the grid to its default view DV, and later filtering only rewrites
''' DV.RowFilter without going back to the database. The three lookup textboxes open list dialogs,
''' copy the picked name and id back, and reapply the filter at once. Selecting an edit row runs one
''' extra query for that edit's prior values and lists which prices differ.
''' </summary>
Public Class FrmCostKala_LOG
    ''' <summary>
    ''' Holds every log row fetched at load; all filtering later works on this in-memory copy.
    ''' </summary>
    Dim Dt_LOG As New DataTable
    ''' <summary>
    ''' Replaced in GetListLog by Dt_LOG.DefaultView, so a RowFilter set here changes what the grid
    ''' shows.
    ''' </summary>
    Dim DV As New DataView


    Private Sub FrmCostKala_LOG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The date controls stay disabled until ChkTime is checked, so the date range takes no
        ' part in filtering by default.
        ChkAzDate.Enabled = False
        ChkTaDate.Enabled = False
        FarsiDate1.Enabled = False
        FarsiDate2.Enabled = False
        FarsiDate1.ThisText = GetDate(0)
        FarsiDate2.ThisText = GetDate(0)

        ' Loads the data last, after the date controls have their starting state.
        GetListLog()
    End Sub

    Private Sub GetListLog()
        Try
            ' The CASE turns each raw action code into the label shown in the grid, and
            ' DGV_SelectionChanged compares against these exact labels, so the two must change
            ' together. UPDATE_OLD rows are left out here and read only on demand for comparison.
            ' The inner joins drop any log row whose good, city or user is not found, and the
            ' newest entries come first.
            Using DA As New SqlClient.SqlDataAdapter("SELECT L.LogId, L.Id AS MainTableId, L.IdKala, K.Nam AS NameKala,L.IdCity, C.NamCi AS NameCity, CASE WHEN L.LogAction = 'INSERT' THEN N'ثبت شده' WHEN L.LogAction = 'DELETE' THEN N'حذف شده' WHEN L.LogAction = 'UPDATE_NEW' THEN N'ویرایش شده' END AS ActionType, L.PriceUpdateDate, L.LogIdUser AS Iduser, U.Nam AS NameUser, L.CostSmalKala, L.CostBigKala, L.EndCost, L.CostLevel_4, L.CostLevel_5 FROM Define_CostKala_Log L INNER JOIN Define_Kala K ON L.IdKala = K.Id INNER JOIN Define_City C ON L.IdCity = C.Code INNER JOIN Define_User U ON L.LogIdUser = U.Id WHERE L.LogAction IN ('INSERT', 'DELETE', 'UPDATE_NEW') ORDER BY L.LogId DESC;", DataSource)

                DA.Fill(Dt_LOG)
            End Using

            ' With auto-generation off, only the columns already defined on the grid are shown,
            ' and they must map to the aliases in the query above.
            DGV.AutoGenerateColumns = False
            DV = Dt_LOG.DefaultView
            DGV.DataSource = DV

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCostKala_LOG", "GetListLog")
            ' If loading fails the error is reported and the form closes instead of showing an
            ' empty grid.
            Me.Close()
        Finally
            Dt_LOG.Dispose()
        End Try
    End Sub


    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' Draws the row numbers itself, placed 40 pixels in from the grid's right edge; the header
        ' label is redrawn at the same fixed spot on every row paint.
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            ' Row indexes start at zero, so the row with index 0 is labelled 1.
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub


    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ' Dates are checked only when the time filter is on; the id filters need no checking here.
        If ChkTime.Checked = True Then
            ' With the time filter on, at least one of the two bounds has to be ticked.
            If ChkAzDate.Checked = False And ChkTaDate.Checked = False Then
                MessageBox.Show("محدوده تاریخ مشخص نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If ChkAzDate.Checked = True Then
                If String.IsNullOrEmpty(FarsiDate1.ThisText) Then
                    MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            If ChkTaDate.Checked = True Then
                If String.IsNullOrEmpty(FarsiDate2.ThisText) Then
                    MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                ' The dates are compared as text, so the order is right only when both use the
                ' same fixed-width, zero-padded form; a month written as 9 rather than 09 would
                ' sort after 10.
                If FarsiDate1.ThisText > FarsiDate2.ThisText Then
                    MessageBox.Show("محدوده تاریخ اشتباه است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        End If
        SetFilter()
    End Sub


    Private Sub SetFilter()
        Try
            ' Starting from an always-true term lets every later condition be added with a leading
            ' AND, whichever ones are present.
            Dim Filter As String = " 1=1 "

            Dim Tmp As String = ""
            ' Of the four combinations of the two bound checkboxes, three add a condition; when
            ' neither is ticked, Tmp stays empty and no date condition is added.
            If ChkTime.Checked = True Then
                If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    ' PriceUpdateDate is compared as a quoted string in the view's expression, so
                    ' this depends on the same text ordering as the check in BtnShow_Click.
                    Tmp = " AND (PriceUpdateDate>='" & FarsiDate1.ThisText & "' AND PriceUpdateDate <='" & FarsiDate2.ThisText & "') "
                ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                    Tmp = " AND (PriceUpdateDate>='" & FarsiDate1.ThisText & "')"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                    Tmp = " AND (PriceUpdateDate<='" & FarsiDate2.ThisText & "')"
                End If
            End If
            Filter = Filter & Tmp

            ' The id text goes into the expression unquoted as a number; text that is not a valid
            ' value makes the RowFilter assignment throw, the catch reports it, and the previous
            ' filter stays in effect.
            If Not String.IsNullOrEmpty(TxtIduser.Text) Then
                Filter += " AND Iduser= " & TxtIduser.Text
            End If

            If Not String.IsNullOrEmpty(TxtIdkala.Text) Then
                Filter += " AND IdKala= " & TxtIdkala.Text
            End If

            If Not String.IsNullOrEmpty(TxtIdCity.Text) Then
                Filter += " AND IdCity= " & TxtIdCity.Text
            End If

            If Filter <> "" Then
                DV.RowFilter = Filter
            End If

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCostKala_LOG", "SetFilter")
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box ticks both bounds and resets both dates to GetDate(0); unchecking turns the
    ''' whole range off. Setting Checked here also runs ChkAzDate_CheckedChanged and
    ''' ChkTaDate_CheckedChanged, which set the same dates again.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTime.CheckedChanged

        If ChkTime.Checked = True Then
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
            FarsiDate1.Enabled = True
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True
        Else
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
        End If
    End Sub


    Private Sub ChkAzDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAzDate.CheckedChanged
        ' Each bound is reset to GetDate(0) whenever it is toggled, so an earlier choice is not
        ' kept when it is turned back on.
        If ChkAzDate.Checked = True Then
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate1.Enabled = True
            FarsiDate1.Focus()
        Else
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
        End If
    End Sub


    Private Sub ChkTaDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked = True Then
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.Focus()
        Else
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = GetDate(0)
        End If
    End Sub



    Private Sub TxtNameUser_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNameUser.KeyPress
        Try


            ' Enter is passed through unchanged, so only other keys open the lookup.
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            End If
            Using Frm As New User_List
                ' The typed character becomes the dialog's starting search text; setting e.Handled
                ' later keeps it out of this textbox.
                Frm.TxtSearch.Text = e.KeyChar
                Frm.BtnNewP.Enabled = True
                Frm.ShowDialog()
            End Using

            e.Handled = True
            TxtNameUser.Focus()
            ' After the dialog closes, the handler reads Tmp_Namkala and IdKala, and a non-empty
            ' name counts as a pick. The other two lookups read the same two values.
            If Tmp_Namkala <> "" Then
                TxtNameUser.Text = Tmp_Namkala
                TxtIduser.Text = IdKala

                SetFilter()
            Else
                ' With no pick, both boxes are cleared but SetFilter is not called, so the grid
                ' keeps its current filter until Show is pressed or another pick is made.
                TxtNameUser.Text = ""
                TxtIduser.Text = ""


            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCostKala_LOG", "TxtNameUser_KeyPress")
        End Try
    End Sub

    Private Sub TxtNameCity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNameCity.KeyPress

        Try


            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            End If
            ' Works the same way as the user lookup, filling the city name and TxtIdCity.
            Using Frm As New City_List

                Frm.TxtSearch.Text = e.KeyChar
                Frm.BtnNewP.Enabled = True
                Frm.ShowDialog()
            End Using

            e.Handled = True
            TxtNameCity.Focus()
            If Tmp_Namkala <> "" Then
                TxtNameCity.Text = Tmp_Namkala

                TxtIdCity.Text = IdKala
                SetFilter()
            Else
                TxtNameCity.Text = ""
                TxtIdCity.Text = ""

            End If

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCostKala_LOG", "TxtNameCity_KeyPress")
        End Try
    End Sub

    Private Sub TxtNameKala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNameKala.KeyPress

        Try

            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            End If

            Using Frm As New Kala_List

                Frm.TxtSearch.Text = e.KeyChar
                ' Unlike the user and city lookups, this dialog opens with its new-item button
                ' turned off.
                Frm.BtnNewKala.Enabled = False
                Frm.ShowDialog()
            End Using
            e.Handled = True
            TxtNameKala.Focus()

            If Tmp_Namkala <> "" Then
                TxtNameKala.Text = Tmp_Namkala

                TxtIdkala.Text = IdKala
                SetFilter()
            Else
                TxtNameKala.Text = ""
                TxtIdkala.Text = ""

            End If

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCostKala_LOG", "TxtNameKala_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the details text for the current row, which is Nothing while the grid is binding or
    ''' empty.
    ''' </summary>
    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        Try
            If DGV.CurrentRow Is Nothing Then
                Exit Sub
            End If

            RtbDetails.Text = ""

            ' اگر عملیات، ویرایش باشد، قیمت قبلی را نشان بده
            Dim ActionType As String = DGV.CurrentRow.Cells("Cln_ActionType").Value.ToString()

            If ActionType = "ثبت شده" Then
                ' این اولین ثبت است، تغییری وجود ندارد
                RtbDetails.Text = "عملیات: کاربر این کالا را برای اولین بار در این شهرستان قیمت‌گذاری کرده است."
                Exit Sub
            ElseIf ActionType = "حذف شده" Then
                RtbDetails.Text = "عملیات: کاربر اطلاعات قیمت‌گذاری این کالا را به طور کامل حذف کرده است."
                Exit Sub
            End If

            ' در اینجا عملیات "ویرایش شده" را مدیریت می‌کنیم
            If ActionType = "ویرایش شده" Then
                ' These two ids locate the matching prior-value row for this edit.
                Dim CurrentLogId As Long = CLng(DGV.CurrentRow.Cells("Cln_LogId").Value)
                Dim MainTableId As Long = CLng(DGV.CurrentRow.Cells("Cln_MainTableId").Value)

                ' باید قیمت‌های قبلی را از جدول لاگ بگیریم
                ' ما دنبال لاگی با عملیات 'UPDATE_OLD' با LogId کمتر از این رکورد هستیم

                Dim DtOldPrice As New DataTable()
                ' Picks the newest UPDATE_OLD row for the same main record that was logged before
                ' this edit. For an edit logged as 120 with earlier old rows 119 and 80, it
                ' returns 119.
                Dim SqlStr As String = "SELECT TOP 1 * FROM Define_CostKala_Log " &
                                   "WHERE Id = " & MainTableId & " " &
                                   "AND LogAction = 'UPDATE_OLD' " &
                                   "AND LogId < " & CurrentLogId & " " &
                                   "ORDER BY LogId DESC"

                ' Opens the shared connection only if needed and closes it right after the fill.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Using DA As New SqlClient.SqlDataAdapter(SqlStr, ConectionBank)
                    DA.Fill(DtOldPrice)
                End Using
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()


                If DtOldPrice.Rows.Count > 0 Then
                    Dim OldRow As DataRow = DtOldPrice.Rows(0)
                    Dim NewRow As DataGridViewRow = DGV.CurrentRow

                    Dim ChangesText As String = "جزئیات تغییرات قیمت در این ویرایش:" & vbNewLine & "--------------------------------------------------------" & vbNewLine
                    Dim HasChangreal As Boolean = False

                    ' مقایسه قیمت‌ها
                    ' 1. کست اسمال کالا (خرده)
                    If CDbl(OldRow("CostSmalKala")) <> CDbl(NewRow.Cells("Cln_CostSmalKala").Value) Then
                        ' FormatNumber with zero decimals shows whole amounts, so 12500.4 appears
                        ' as 12,500.
                        ChangesText += "🔸 قیمت خـرده : از [ " & FormatNumber(OldRow("CostSmalKala"), 0) & " ]  به  [ " & FormatNumber(NewRow.Cells("Cln_CostSmalKala").Value, 0) & " ] تغییر یافت." & vbNewLine
                        HasChangreal = True
                    End If

                    ' 2. کست بیگ کالا (عمده)
                    If CDbl(OldRow("CostBigKala")) <> CDbl(NewRow.Cells("Cln_CostBigKala").Value) Then
                        ChangesText += "🔸 قیمت عمـده : از [ " & FormatNumber(OldRow("CostBigKala"), 0) & " ]  به  [ " & FormatNumber(NewRow.Cells("Cln_CostBigKala").Value, 0) & " ] تغییر یافت." & vbNewLine
                        HasChangreal = True
                    End If

                    ' 3. اند کست (مصرف کننده)
                    If CDbl(OldRow("EndCost")) <> CDbl(NewRow.Cells("Cln_EndCost").Value) Then
                        ChangesText += "🔸 مصرف‌کننده : از [ " & FormatNumber(OldRow("EndCost"), 0) & " ]  به  [ " & FormatNumber(NewRow.Cells("Cln_EndCost").Value, 0) & " ] تغییر یافت." & vbNewLine
                        HasChangreal = True
                    End If

                    ' 4. کست سطح 4
                    If CDbl(OldRow("CostLevel_4")) <> CDbl(NewRow.Cells("Cln_CostLevel_4").Value) Then
                        ChangesText += "🔸 سطح 4 (پایه): از [ " & FormatNumber(OldRow("CostLevel_4"), 0) & " ]  به  [ " & FormatNumber(NewRow.Cells("Cln_CostLevel_4").Value, 0) & " ] تغییر یافت." & vbNewLine
                        HasChangreal = True
                    End If

                    ' 5. کست سطح 5
                    If CDbl(OldRow("CostLevel_5")) <> CDbl(NewRow.Cells("Cln_CostLevel_5").Value) Then
                        ChangesText += "🔸 سطح 5 (تولید):از [ " & FormatNumber(OldRow("CostLevel_5"), 0) & " ]  به  [ " & FormatNumber(NewRow.Cells("Cln_CostLevel_5").Value, 0) & " ] تغییر یافت." & vbNewLine
                        HasChangreal = True
                    End If

                    ' When the old and new images match on all five prices, a note is shown saying
                    ' no price change was recorded, in place of an empty list.
                    If HasChangreal = True Then
                        RtbDetails.Text = ChangesText
                    Else
                        RtbDetails.Text = "تغییر قیمتی در این رکورد ثبت نشده است (احتمالاً کاربر فقط دکمه ذخیره را زده است)."
                    End If
                Else
                    ' Shown when no earlier old-value row exists for this record.
                    RtbDetails.Text = "سوابق قدیمی این رکورد برای مقایسه یافت نشد."
                End If
            End If

        Catch ex As Exception
            ' Closes the connection if the failure came after it was opened, then shows a short
            ' error note in place of the details.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            RtbDetails.Text = "خطا در خواندن جزئیات."
        End Try
    End Sub

End Class
