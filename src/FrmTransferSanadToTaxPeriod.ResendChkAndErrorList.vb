' Event handlers for a form that moves vouchers and opening cheques from the database on
' ConectionBank into the database named by the form's DbNameTaxPeriod field, and then repairs
' cheque state there. Filter controls (bank or box, person, sale type) open pick dialogs or change
' filters and then call RefreshBank to reload the grids. Other handlers search either grid by
' voucher id or tick every row's select cell. The send and rebuild buttons each rebuild
' DbNameCurrentPeriod from the connection string, run a query and pass each row to
' TransferSanadToTaxPeriod or InsertSanadToTaxPeriod. Button2 fills DTError_Transfer with failed
' cheques; Btn_ListErorrTransfer reads that table to show the failures and export them to Excel,
' so it has nothing to show until Button2 has run with failures.
Imports ClosedXML.Excel

Partial Public Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the header check state into the Cln_SelectTax cell of every transfer row except the
    ''' last one. Any exception is swallowed, so a missing column leaves the rows unchanged.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Try
            For i = 0 To Me.DGVTransfer.Rows.Count - 2
                DGVTransfer.Item("Cln_SelectTax", i).Value = Me.CheckBox2.Checked
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any key except Enter opens a pick list seeded with the typed character and consumes the key.
    ''' RdBtnBox chooses the box list and RdBtnBank chooses the bank list. The result is read
    ''' afterwards from Tmp_Namkala and IdKala.
    ''' </summary>
    Private Sub Txt_Bnk_Box_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Bnk_Box.KeyPress

        If RdBtnBox.Checked Then
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            Else
                Dim f_Kala As New Box_List
                f_Kala.TxtSearch.Text = e.KeyChar
                f_Kala.BtnNewP.Enabled = True
                f_Kala.ShowDialog()
                f_Kala.Dispose()

                e.Handled = True
                TxtPeople.Focus()
                ' An empty name after the dialog means nothing was picked, so both the name box
                ' and the id box are cleared.
                If Not Tmp_Namkala = "" Then

                    Me.Txt_Bnk_Box.Text = Tmp_Namkala
                    Me.Txt_Id_Bnk_Box.Text = IdKala
                    Me.RefreshBank()
                Else
                    Me.Txt_Bnk_Box.Text = ""
                    Me.Txt_Id_Bnk_Box.Text = ""
                End If
            End If

        ElseIf Me.RdBtnBank.Checked Then

            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            Else

                Dim f_Kala As New bank_List
                f_Kala.TxtSearch.Text = e.KeyChar
                f_Kala.BtnNewP.Enabled = True
                f_Kala.ShowDialog()
                f_Kala.Dispose()
                e.Handled = True
                TxtPeople.Focus()
                If Not Tmp_Namkala = "" Then

                    Me.Txt_Bnk_Box.Text = Tmp_Namkala
                    Me.Txt_Id_Bnk_Box.Text = IdKala
                    Me.RefreshBank()
                Else
                    Me.Txt_Bnk_Box.Text = ""
                    Me.Txt_Id_Bnk_Box.Text = ""
                End If
            End If


        End If

        ' Runs after either branch, so a successful pick refreshes twice. It also runs when
        ' neither radio button is checked. Pressing Enter returns earlier and never gets here.
        RefreshBank()

    End Sub

    ''' <summary>
    ''' Ticking only enables the controls; the grid reloads once a pick is made. Unticking disables
    ''' them and reloads at once, but it does not clear the chosen name or id.
    ''' </summary>
    Private Sub ChkBankBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkBankBox.CheckedChanged
        If Me.ChkBankBox.Checked = True Then
            Me.RdBtnBank.Enabled = True
            Me.RdBtnBox.Enabled = True
            Me.Txt_Bnk_Box.Enabled = True


        Else
            Me.RdBtnBank.Enabled = False
            Me.RdBtnBox.Enabled = False
            Me.Txt_Bnk_Box.Enabled = False
            Me.RefreshBank()
        End If
    End Sub

    ''' <summary>
    ''' Switching to bank clears the previous pick so that an id chosen from the box list is never
    ''' used as a bank id.
    ''' </summary>
    Private Sub RdBtnBank_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdBtnBank.CheckedChanged
        If Me.RdBtnBank.Checked = True Then
            Me.Txt_Id_Bnk_Box.Text = ""
            Me.Txt_Bnk_Box.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Switching to box clears any bank pick in the same way.
    ''' </summary>
    Private Sub RdBtnBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdBtnBox.CheckedChanged
        If Me.RdBtnBox.Checked = True Then
            Me.Txt_Id_Bnk_Box.Text = ""
            Me.Txt_Bnk_Box.Text = ""

        End If
    End Sub

    Private Sub ChkUpdatePeopleValue_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkUpdatePeopleValue.CheckedChanged

    End Sub

    Private Sub RdBtnCopy_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdBtnCopy.CheckedChanged

    End Sub

#Region "Search valu Datagridview"
    ''' <summary>
    ''' Enables the search box and the choice of grid only while ticked.
    ''' </summary>
    Private Sub ChkIdSanad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkIdSanad.CheckedChanged
        If ChkIdSanad.Checked Then

            Me.RdBtnMabda.Enabled = True
            Me.RdBtnMaghsad.Enabled = True
            Me.TxtIdSanad.ReadOnly = False
            Me.TxtIdSanad.Enabled = True

        Else

            ' Clearing the text raises TxtIdSanad_TextChanged with empty text, which then changes
            ' no selection.
            Me.TxtIdSanad.Clear()
            Me.RdBtnMabda.Enabled = False
            Me.RdBtnMaghsad.Enabled = False
            Me.TxtIdSanad.ReadOnly = True
            Me.TxtIdSanad.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' RdBtnMabda chooses the grid to search: DGVCurrent by Cln_IdSanadCurrent, otherwise
    ''' DGVTransfer by Cln_IdInNewperiod. The match is an exact string comparison with the trimmed
    ''' input, so typing " 15 " matches a cell whose value prints as "15" but not "150". Each
    ''' matching row is marked selected, and earlier selections are not cleared here.
    ''' </summary>
    Private Sub TxtIdSanad_TextChanged(sender As Object, e As EventArgs) Handles TxtIdSanad.TextChanged

        If Me.RdBtnMabda.Checked Then

            If Me.DGVCurrent.Rows.Count = 0 Then Exit Sub

            If String.IsNullOrWhiteSpace(TxtIdSanad.Text) Then
                Me.DGVCurrent.ResumeLayout()
            Else
                Try
                    Dim val As String = TxtIdSanad.Text.Trim()
                    Dim colName As String = "Cln_IdSanadCurrent"

                    For Each row As DataGridViewRow In Me.DGVCurrent.Rows
                        If row.IsNewRow Then Continue For
                        ' The IsNot Nothing test keeps empty cells from throwing on ToString.
                        If row.Cells(colName).Value IsNot Nothing AndAlso row.Cells(colName).Value.ToString() = val Then
                            row.Selected = True

                        End If
                    Next

                Catch ex As Exception

                Finally
                    Me.DGVCurrent.ResumeLayout()
                    ' Scrolls the grid so that the first entry of SelectedRows is in view.
                    If Me.DGVCurrent.SelectedRows.Count > 0 Then
                        Me.DGVCurrent.FirstDisplayedScrollingRowIndex = Me.DGVCurrent.SelectedRows(0).Index
                    End If
                End Try
            End If
        Else

            ' The same search on the transfer grid, which holds the voucher ids in the destination
            ' period.
            If Me.DGVTransfer.Rows.Count = 0 Then Exit Sub

            If String.IsNullOrWhiteSpace(TxtIdSanad.Text) Then
                Me.DGVTransfer.ResumeLayout()
            Else
                Try
                    Dim val As String = TxtIdSanad.Text.Trim()
                    Dim colName2 As String = "Cln_IdInNewperiod"
                    For Each row As DataGridViewRow In Me.DGVTransfer.Rows
                        If row.IsNewRow Then Continue For
                        If row.Cells(colName2).Value IsNot Nothing AndAlso row.Cells(colName2).Value.ToString() = val Then
                            row.Selected = True

                        End If
                    Next

                Catch ex As Exception

                Finally
                    Me.DGVTransfer.ResumeLayout()
                    If Me.DGVTransfer.SelectedRows.Count > 0 Then
                        Me.DGVTransfer.FirstDisplayedScrollingRowIndex = Me.DGVTransfer.SelectedRows(0).Index
                    End If
                End Try
            End If
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Sends the opening cheques after checking the user's permission and showing the list of
    ''' cheques that cannot be sent.
    ''' </summary>
    Private Sub BtnSendChk_Click(sender As System.Object, e As System.EventArgs) Handles BtnSendChk.Click
        If Not Allow_click = "" Then


            ' The third character of Allow_click is the permission flag for this button; "0"
            ' blocks the button. An empty Allow_click skips the check.
            If CDbl(Allow_click.Substring(2, 1)) = 0 Then
                MessageBox.Show("حق دسترسی این کلید برای کاربری شما غیر فعال شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        Me.DbNameCurrentPeriod = ""
        Me.DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString

        ' State is 1 when RdBtnCopy is checked and 2 otherwise. It is passed unchanged to the
        ' transfer call.
        Dim State = 0
        If Me.RdBtnCopy.Checked Then
            State = 1
        Else
            State = 2
        End If
        ' The connection string is split on ';' and read by position. Segment 0 gives the
        ' database-name qualifier and segment 1 gives the current-period name, each after a fixed
        ' number of leading characters is dropped.
        Dim split() As String = Me.DbNameCurrentPeriod.Split(";"c)
        Dim DbNameTaxPeriod = split(0)

        Me.DbNameCurrentPeriod = split(1)
        Me.DbNameCurrentPeriod = Me.DbNameCurrentPeriod.Substring(16)

        'to get full name Db Tax Period
        DbNameTaxPeriod = DbNameTaxPeriod.Substring(12)
        DbNameTaxPeriod = "[" & Trim(DbNameTaxPeriod) & "]"
        ' The local DbNameTaxPeriod shadows the field. Me.DbNameTaxPeriod (the field) is the
        ' destination database, and the local bracketed name forms the "[x].[y]" qualifier for the
        ' source. If the user declines to continue, nothing is sent.
        If Chek_Sanad_OneTime(Me.DbNameTaxPeriod, DbNameTaxPeriod & ".[" & Me.DbNameCurrentPeriod & "]") = False Then Exit Sub

        Dim f_TransferSanadToTaxPeriod As New TransferSanadToTaxPeriod

        f_TransferSanadToTaxPeriod.SendPrimaryCheque(Me.DbNameTaxPeriod,
                                                    DbNameTaxPeriod & ".[" & Me.DbNameCurrentPeriod & "]", Me.ChkUpdatePeopleValue.Checked,
                                                    Me.ChkUpdatePrimaryKala.Checked, Me.ChkUpdateSetting.Checked, Me.ChkUpdatekalaValue.Checked, State)
    End Sub

    ''' <summary>
    ''' Returns True when the send may go ahead: either the query finds no blocked cheques, or the
    ''' user agrees to continue without them. It returns False when the user declines or when any
    ''' step throws, and the connection is closed in either case.
    ''' </summary>
    Private Function Chek_Sanad_OneTime(DBNameNewPeriod As String, OldDbname As String) As Boolean
        Dim dt_Sel As New DataTable
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Finds current-period cheques with Number_Type 0, Type 11 and a non-zero
            ' Current_Number_Type that are not yet in the destination, either by IdSourcePeriod or
            ' by cheque number. The collation makes the number comparison case-insensitive. The
            ' aliases Idkala and DESC match the column names that FrmErorrList's grid binds to.
            Using CmdSelect As New SqlClient.SqlCommand("SELECT Id AS Idkala ,[DESC] = N' چک با شماره سند  ' + CAST(Id AS NVARCHAR(10))  + N'   و شماره سریال ' + CAST(NumChk AS NVARCHAR(15)) + N'  در  سند پرداختی به شماره  ' + cast(Current_Number_Type AS NVARCHAR(15)) + N'   خرج شده'" &
                                                   " FROM dbo.Chk_Get_Pay WHERE Chk_Get_Pay.id NOT IN" &
                                                " ( SELECT isnull(IdSourcePeriod, 0) FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay WHERE IdSourcePeriod IS NOT NULL ) AND " &
                                                " Number_Type = 0 AND Current_Number_Type <> 0" &
                                                " AND Type = 11 AND numchk COLLATE SQL_Latin1_General_CP1_CI_AS NOT IN ( SELECT numchk COLLATE SQL_Latin1_General_CP1_CI_AS FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay )", ConectionBank)
                ' The IS NOT NULL filter in the subquery matters: one NULL in a NOT IN list would
                ' make the predicate unknown for every row, and the query would return nothing.
                dt_Sel.Load(CmdSelect.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If dt_Sel.Rows.Count > 0 Then

                ' Tells the user how many opening cheques cannot be sent because they were spent
                ' in payment vouchers, and offers to list them.
                Dim f As String = MessageBox.Show("تعداد  " & dt_Sel.Rows.Count & " عدد چک اول دوره به دلیل خرج شدن در اسناد پرداختی امکان انتقال به دوره مقصد را نداشته و بایستی این چک ها همراه با سند پرداختی  ارسال شوند،آیا مایل به مشاهده این اسناد هستید؟ ", "سئوال", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)

                If f = Windows.Forms.DialogResult.Yes Then
                    Using FrmErorrList As New FrmErorrList
                        FrmErorrList.TxtFrom.Text = "لیست اسناد اول دوره ایی که امکان ارسال آنها در حالت اول دوره وجود ندراد"

                        FrmErorrList.DGV.AutoGenerateColumns = False
                        FrmErorrList.DGV.DataSource = dt_Sel
                        FrmErorrList.Text = "لیست اسناد"
                        FrmErorrList.DGV.Columns("Cln_Idkala").HeaderText = "شماره چک"
                        FrmErorrList.ShowDialog()
                        FrmErorrList.Dispose()
                    End Using
                End If
                ' This question is asked whether or not the list was viewed. Only Yes lets the
                ' send continue without the listed cheques.
                f = MessageBox.Show("آیا مایل به ادامه انتقال مابقی چک های اول دوره هستید؟", "سئوال", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)

                If f = Windows.Forms.DialogResult.Yes Then
                    Return True
                Else
                    Return False
                End If

            Else
                Return True
            End If

        Catch ex As Exception

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            Return False

        End Try

    End Function

    Private Sub BtnSendChk_MouseHover(sender As Object, e As EventArgs) Handles BtnSendChk.MouseHover
        ToolTipButton.SetToolTip(Me.BtnSendChk, "انتقال چکهای اول دوره، از دوره جاری به دوره مالی مقصد ")

    End Sub

    ''' <summary>
    ''' Ticking locks the voucher filter on and replaces the type filter with the single id 3, so
    ''' strTypeSanad becomes "3" and txtTypeSanad shows its name.
    ''' </summary>
    Private Sub ChkSellToBuy_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSellToBuy.CheckedChanged

        If ChkSellToBuy.Checked = True Then
            Me.ChkSanad.Checked = True
            Me.ChkSanad.Enabled = False
            Me.txtTypeSanad.Enabled = False

            listIdType = New List(Of String)
            listNamType = New List(Of String)

            listIdType.Add(3)
            listNamType.Add("فروش")


            Me.txtTypeSanad.Text = String.Join(",", listNamType.ToArray())
            strTypeSanad = String.Join(",", listIdType.ToArray())

            Me.RefreshBank()

        Else
            ' Unticking only unlocks the controls; the type filter stays at "3" until the user
            ' changes it.
            Me.ChkSanad.Enabled = True
            Me.txtTypeSanad.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the cheques on received and paid vouchers that are already in the destination
    ''' period. The form stays disabled while the loop runs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            Me.Enabled = False

            StateSelectConvertOrPreView = 1
            maxProgressbar = 0

            DbNameCurrentPeriod = ""
            DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString
            ' The connection string is split on ';' and read by position, as in BtnSendChk_Click.
            Dim split() As String = Me.DbNameCurrentPeriod.Split(";")

            Me.DbNameCurrentPeriod = split(1)
            Me.DbNameCurrentPeriod = Me.DbNameCurrentPeriod.Substring(16)

            Dim State = 0
            If Me.RdBtnCopy.Checked Then
                State = 1
            Else
                State = 2
            End If
            Dim summRecivesCheck As Long = 0

            Dim DbNameTaxPeriod = split(0)

            'to get full name Db Tax Period
            DbNameTaxPeriod = DbNameTaxPeriod.Substring(12)
            DbNameTaxPeriod = "[" & Trim(DbNameTaxPeriod) & "]"

            ' From here on, the field DbNameCurrentPeriod holds the qualified "[x].[y]" source
            ' name, not the bare name read from the connection string.
            Me.DbNameCurrentPeriod = DbNameTaxPeriod & ".[" & Me.DbNameCurrentPeriod & "]"

            Dim dt As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Reads the transfer log rows for voucher types 11 and 12 that carry a payment or sale
            ' cheque amount, ordered by the source voucher id.
            Using CmdSelect As New SqlClient.SqlCommand("select * from TransferListToTaxPeriod inner join Get_Pay_Sanad on Get_Pay_Sanad.id=TransferListToTaxPeriod.IdInCurrentPeriod where TypeSanad in (11,12)   and(  MonPayChk > 0 OR MonSellChk > 0) order by IdInCurrentPeriod", ConectionBank)
                dt.Load(CmdSelect.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ProgBar.Value = 0

            If dt.Rows.Count > 0 Then
                ProgBar.Maximum = dt.Rows.Count
                ProgBar.Visible = True
                For i = 0 To dt.Rows.Count - 1

                    If dt.Rows(i)("MonPayChk") > 0 Or dt.Rows(i)("MonSellChk") > 0 Then

                        Dim TransferSanadToTaxPeriod As New TransferSanadToTaxPeriod
                        Dim UpdateCheque As New InsertSanadToTaxPeriod

                        ' AutoIdTax is passed to the update as the cheque id, IdInCurrentPeriod as
                        ' the source voucher id, and IdInNewperiod is the voucher id in the
                        ' destination.
                        Dim IdCheque = CInt(dt.Rows(i)("AutoIdTax"))
                        Dim IdSanad = CLng(dt.Rows(i)("IdInCurrentPeriod"))

                        Dim Type_Sanad = CInt(dt.Rows(i)("TypeSanad"))
                        Dim IdSanadNew = CInt(dt.Rows(i)("IdInNewperiod"))

                        ' findSanadId_NewDB returns 0 when the destination voucher is missing, so
                        ' rows whose voucher was never transferred are skipped without counting as
                        ' errors.
                        If findSanadId_NewDB(IdSanadNew, Me.DbNameTaxPeriod) > 0 Then

                            ' The third argument is 0 for type 11 and 1 for any other type, which
                            ' means 1 for type 12 given the query. Only a True return is counted.
                            If UpdateCheque.Update_Chk_IN_Getpay(IdCheque, IdSanad, If(Type_Sanad = 11, 0, 1), Me.DbNameTaxPeriod, Me.DbNameCurrentPeriod, Type_Sanad, State) Then
                                summRecivesCheck += 1
                            End If


                        End If
                    End If
                    ProgBar.Value += 1
                Next
            End If
            If summRecivesCheck > 0 Then
                System.Windows.Forms.MessageBox.Show("چک و وضعیت چک های مربوط به  " & summRecivesCheck & " عدد سند دریافت و پرداخت باز سازی شد", "کاربر گرامی", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            End If
            ProgBar.Visible = False
            RefreshBank()
            Me.Enabled = True


        Catch ex As Exception
            ' An error ends the run and is shown; vouchers rebuilt before it stay rebuilt.
            Me.Enabled = True
            ProgBar.Visible = False
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "Button1_Click")
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Looks up the voucher id on NewConectionBankToTax. When no row matches, ExecuteScalar gives
    ''' Nothing, and CLng of Nothing is 0. Any exception also gives 0, so callers treat values above
    ''' 0 as "exists".
    ''' </summary>
    Private Function findSanadId_NewDB(NewIdSanad As Long, DBNameNewPeriod As String)

        Dim idsanadNew As Long = 0
        Try

            If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
            Using CmdSelect As New SqlClient.SqlCommand("select Id from Get_Pay_Sanad where Id=@NewIdSanad ", NewConectionBankToTax)
                CmdSelect.Parameters.AddWithValue("@NewIdSanad", SqlDbType.BigInt).Value = NewIdSanad
                idsanadNew = CLng(CmdSelect.ExecuteScalar)

            End Using
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            Return idsanadNew
        Catch ex As Exception

            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Converts the accumulated transfer errors into the three columns (Idkala, Type, Desc) that
    ''' FrmErorrList's grid is bound to, shows them, and then offers an Excel export.
    ''' </summary>
    Private Sub Btn_ListErorrTransfer_Click(sender As Object, e As EventArgs) Handles Btn_ListErorrTransfer.Click


        ' With no recorded errors the button does nothing.
        If DTError_Transfer.Rows.Count = 0 Then Exit Sub
        Dim dtErrorList As DataTable = CType(CreatTableDtTemp(), DataTable)

        Try

            For Each rowTransfer As DataRow In Me.DTError_Transfer.Rows
                Dim dr As DataRow = dtErrorList.NewRow
                dr("Idkala") = rowTransfer("Idsanad")
                dr("Type") = rowTransfer("TypeSanad")
                dr("Desc") = rowTransfer("ErrorText")

                dtErrorList.Rows.Add(dr)
            Next

            If dtErrorList.Rows.Count = 0 Then Exit Sub

            Using FrmErorrList As New FrmErorrList

                FrmErorrList.TxtFrom.Text = "لیست اسنادی که در مرحله انتقال به دوره مالیاتی  با خطا مواجه شده است "

                FrmErorrList.Text = "لیست خطاهای انتقال"
                FrmErorrList.DGV.AutoGenerateColumns = False
                FrmErorrList.DGV.DataSource = dtErrorList

                ' Relabels the shared error-list columns for vouchers and shows the type column.
                FrmErorrList.DGV.Columns("Cln_Idkala").HeaderText = "شماره سند"
                FrmErorrList.DGV.Columns("Cln_Type").HeaderText = "نوع سند"



                FrmErorrList.DGV.Columns("Cln_Type").Visible = True
                FrmErorrList.DGV.Columns("Cln_Desc").HeaderText = " شرح خطای انتقال"

                FrmErorrList.ShowDialog()
            End Using

            If MessageBox.Show("آیا مایل هستید لیست کامل خطاها را در قالب فایل Excel ذخیره کنید؟", "خروجی Excel",
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' The Excel export is built from DTError_Transfer itself rather than the on-screen
                ' table, so it also carries the D_Date of each error.
                Dim excelDt As DataTable = GetErrorExcelTable(DTError_Transfer)
                ExportToExcel(excelDt, "لیست خطاهای انتقال", "لیست خطاهای انتقال اسناد.xlsx")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Copies each error row into a table from CreateErrorExcelTable. The column names assigned
    ''' here must match the ones that table defines, or the assignment throws. The names become the
    ''' worksheet headers.
    ''' </summary>
    Private Function GetErrorExcelTable(ByVal SourceTable As DataTable) As DataTable

        Dim ExcelDataTable = CreateErrorExcelTable()

        For Each Source_RowItem As DataRow In SourceTable.Rows
            Dim ExcelDR As DataRow = ExcelDataTable.NewRow()
            ExcelDR("شماره سند") = Source_RowItem("Idsanad")
            ExcelDR("نوع سند") = Source_RowItem("TypeSanad")
            ExcelDR("تاریخ") = Source_RowItem("D_Date")
            ExcelDR("متن خطا") = Source_RowItem("ErrorText")

            ExcelDataTable.Rows.Add(ExcelDR)
        Next


        Return ExcelDataTable
    End Function

    ''' <summary>
    ''' Writes the table to an .xlsx file the user chooses. An empty or Nothing table shows a notice
    ''' instead. Cancelling the save dialog exits silently, and any failure is shown as an error
    ''' message.
    ''' </summary>
    Private Sub ExportToExcel(ByVal dt As DataTable, ByVal SheetName As String, ByVal DefaultFileName As String)
        Try

            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MessageBox.Show("اطلاعاتی برای خروجی وجود ندارد.", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Using sfd As New SaveFileDialog()
                sfd.Title = "ذخیره فایل Excel"
                sfd.Filter = "Excel Workbook (*.xlsx)|*.xlsx"
                sfd.FileName = DefaultFileName
                sfd.OverwritePrompt = True
                sfd.AddExtension = True
                sfd.DefaultExt = "xlsx"

                If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub

                Using wb As New XLWorkbook()
                    ' ClosedXML writes the column names as header row 1 and the data rows below,
                    ' which is why row 1 is then styled as the header.
                    Dim ws As IXLWorksheet = wb.Worksheets.Add(dt, SheetName)
                    ' The sheet is set right-to-left to suit the Persian column names and text.
                    ws.RightToLeft = True
                    ws.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center

                    ws.Row(1).Style.Font.Bold = True
                    ws.Row(1).Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center

                    ' 5. Auto-fit ستون ها بعد از نوشتن
                    ws.Columns().AdjustToContents()

                    ' 6. اضافه کردن فریز کردن هدر
                    ws.SheetView.FreezeRows(1)

                    wb.SaveAs(sfd.FileName)

                End Using
            End Using

            ' Reached only after SaveAs returns, so the success message means the file was
            ' written.
            MessageBox.Show("فایل اکسل با موفقیت ایجاد شد.", "خروجی Excel", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the state of opening cheques already copied to the destination, one cheque at a
    ''' time. Each failure is recorded in DTError_Transfer and counted on LblCount_Erorr while the
    ''' loop runs.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim tr As New TransferResult
        Try
            Dim countRemove As Integer = 0

            Me.Enabled = False

            StateSelectConvertOrPreView = 1
            maxProgressbar = 0

            DbNameCurrentPeriod = ""
            DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString
            ' The connection string is read by position and the name built as in Button1_Click.
            Dim split() As String = Me.DbNameCurrentPeriod.Split(";")

            Me.DbNameCurrentPeriod = split(1)
            Me.DbNameCurrentPeriod = Me.DbNameCurrentPeriod.Substring(16)

            Dim State = 0
            If Me.RdBtnCopy.Checked Then
                State = 1
            Else
                State = 2
            End If
            ' Clears the previous run's errors so that the error list shows only this run.
            Me.DTError_Transfer.Clear()
            Dim summRecivesCheck As Long = 0

            Dim DbNameTaxPeriod = split(0)

            'to get full name Db Tax Period
            DbNameTaxPeriod = DbNameTaxPeriod.Substring(12)
            DbNameTaxPeriod = "[" & Trim(DbNameTaxPeriod) & "]"

            Me.DbNameCurrentPeriod = DbNameTaxPeriod & ".[" & Me.DbNameCurrentPeriod & "]"

            Dim dt As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The unqualified Chk_Get_Pay is the source database on ConectionBank. The query
            ' returns each destination cheque whose IdSourcePeriod points to a source cheque with
            ' number_type 0 and current_state 1.
            Using CmdSelect As New SqlClient.SqlCommand("select id as NewId, IdSourcePeriod as OldId,GetDate as D_date from  " & Me.DbNameTaxPeriod & ".[dbo].[Chk_Get_Pay] as ChkM   where ChkM.IdSourcePeriod in (select id from Chk_Get_Pay where number_type=0 and current_state=1)", ConectionBank)

                dt.Load(CmdSelect.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ProgBar.Value = 0

            If dt.Rows.Count > 0 Then
                ProgBar.Maximum = dt.Rows.Count
                ProgBar.Visible = True
                For i = 0 To dt.Rows.Count - 1

                    Dim TransferSanadToTaxPeriod As New TransferSanadToTaxPeriod
                    Dim UpdateCheque As New InsertSanadToTaxPeriod

                    Dim IdChequeNew = CInt(dt.Rows(i)("NewId"))
                    Dim idSanadOld = CLng(dt.Rows(i)("OldId"))

                    ' Update_Chk_IN_One reports through TransferResult; Success decides whether
                    ' the row is counted or logged.
                    tr = UpdateCheque.Update_Chk_IN_One(IdChequeNew, idSanadOld, Me.DbNameTaxPeriod, Me.DbNameCurrentPeriod)

                    If tr.Success Then
                        summRecivesCheck += 1
                    Else
                        countRemove += 1
                        Me.LblCount_Erorr.Text = countRemove.ToString

                        Dim dr As DataRow = Me.DTError_Transfer.NewRow
                        ' The Idsanad column here holds the source cheque id (OldId). Each such
                        ' row is logged with type 31 and the cheque's date.
                        dr("Idsanad") = idSanadOld
                        dr("TypeSanad") = 31
                        dr("D_date") = dt.Rows(i)("D_date")
                        dr("ErrorText") = "خطا: بازسازی ارسال چک  با شماره  " + CStr(idSanadOld) + tr.ErrorMessage.ToString
                        DTError_Transfer.Rows.Add(dr)
                    End If

                    ProgBar.Value += 1
                Next
            End If
            If summRecivesCheck > 0 Then
                ' The count shown covers successes only; failures are available through
                ' Btn_ListErorrTransfer.
                System.Windows.Forms.MessageBox.Show(" وضعیت چک های مربوط به  " & summRecivesCheck & " عدد سند  اول دوره  باز سازی شد", "کاربر گرامی", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            End If
            ProgBar.Visible = False
            RefreshBank()
            Me.Enabled = True


        Catch ex As Exception
            Me.Enabled = True
            ProgBar.Visible = False
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "Button2_Click")
            Exit Sub
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The current-period twin of CheckBox2.
        Try
            For i = 0 To Me.DGVCurrent.Rows.Count - 2
                DGVCurrent.Item("Cln_SelectCurrent", i).Value = Me.CheckBox1.Checked
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        RefreshBank()
    End Sub

    ''' <summary>
    ''' Changing the official-invoice filter reloads the grids at once.
    ''' </summary>
    Private Sub ChkOficialFactor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkOficialFactor.CheckedChanged
        RefreshBank()
    End Sub

    Private Sub ChkPeople_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkPeople.CheckedChanged
        TxtPeople.Enabled = ChkPeople.Checked
        ' As with ChkSanad, unticking clears the pick so no stale id stays in the filter.
        If ChkPeople.Checked = False Then TxtPeople.Clear() : TxtIdPeople.Clear()
        TxtPeople.Focus()
        RefreshBank()
    End Sub

    ''' <summary>
    ''' Same pick pattern as the bank or box box, but with People_List. Here the grid reloads only
    ''' after a successful pick.
    ''' </summary>
    Private Sub TxtPeople_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPeople.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then Exit Sub
        Dim f_People As New People_List
        f_People.TxtSearch.Text = e.KeyChar
        f_People.ShowDialog()
        f_People.Dispose()
        e.Handled = True
        TxtPeople.Focus()
        If Not Tmp_Namkala = "" Then
            Me.TxtPeople.Text = Tmp_Namkala
            Me.TxtIdPeople.Text = IdKala
            Me.RefreshBank()
        Else
            Me.TxtPeople.Text = ""
            Me.TxtIdPeople.Text = ""
        End If
    End Sub
End Class
