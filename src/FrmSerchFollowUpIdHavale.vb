' Lists the bank transfers that carry a follow-up number, gathered from payment, receipt, factor
' and charge records. From the grid the user opens the document each transfer was recorded in.
' Load runs the access check and then GetData, which fills the shared view Dv and binds the grid
' to it. Typing in TxtFollowupId narrows Dv by follow-up number. BtnShow, or a double-click on a
' row, reads the current row's type code and opens either FrmGetPay or ManageFactor on that row's
' id.
Imports System.Data.SqlClient

Public Class FrmSerchFollowUpIdHavale

    ''' <summary>
    ''' Set only by GetData and filtered by TxtFollowupId_TextChanged; since the grid is bound to
    ''' it, changing RowFilter changes the visible rows. It stays Nothing if GetData fails.
    ''' </summary>
    Private Dv As DataView

    Private Sub FrmSerchFollowUpIdHavale_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' The access string for this form's key decides what happens next: "-1" skips both checks,
        ' an empty or missing value closes the form, and a first character of "0" closes it as
        ' blocked.
        Access_Form = Get_Access_Form("F269")

        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) = True Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Close is followed by Exit Sub so the rest of Load, and with it the database
                ' query, does not run for a user without access.
                Me.Close()
                Exit Sub

            Else
                ' Only the first character of the access string is read here as the
                ' open-or-blocked flag; any other first character lets the form load.
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If

        ' Reached only when the access string was "-1" or its first character was not "0".
        GetData()
    End Sub

    Private Sub GetData()
        Try
            Dim dtsource As New DataTable
            ' Ten SELECTs joined by UNION ALL give one row shape: a ready-made message (TblName),
            ' a type label (typeName), a numeric type code (typeP), the document id, the bank id,
            ' the follow-up number cast to text, and the bank name. Codes 0 and 1 come from
            ' Get_Pay_Sanad rows with STATE 0 and 1, leaving out id 1. Codes 2 to 6 come from the
            ' buy, buy-return, sell, sell-return and service factor lists. Code 7 comes from
            ' ListOtherCharge and code 8 from ListFactorCharge. Each part uses an INNER JOIN to
            ' define_bank, so a transfer whose bank id has no bank row is dropped.
            Dim dapactin As New SqlDataAdapter("SELECT * FROM ( ( SELECT DISTINCT ( CASE WHEN Get_Pay_Sanad.id IS NOT NULL THEN (N'شماره حواله مورد نظر در سند دریافت به شماره' + '   ' + cast(Get_Pay_Sanad.id AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'دریافت از طرف حساب' ,typeP = 0 ,Get_Pay_Sanad.id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM Get_Pay_Sanad INNER JOIN define_bank ON define_bank.id = Get_Pay_Sanad.IdBankHavaleh WHERE Get_Pay_Sanad.[STATE] = 0 AND Get_Pay_Sanad.id != 1 ) UNION ALL ( SELECT DISTINCT ( CASE WHEN Get_Pay_Sanad.id IS NOT NULL THEN (N'شماره حواله مورد نظر در سند پرداخت به شماره' + '   ' + cast(Get_Pay_Sanad.id AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'پرداخت به طرف حساب' ,typeP = 1 ,Get_Pay_Sanad.id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM Get_Pay_Sanad INNER JOIN define_bank ON define_bank.id = Get_Pay_Sanad.IdBankHavaleh WHERE Get_Pay_Sanad.[STATE] = 1 AND Get_Pay_Sanad.id != 1 ) UNION ALL ( SELECT DISTINCT ( CASE WHEN IdFactor IS NOT NULL THEN (N'شماره حواله مورد نظر در فاکتور خرید به شماره' + '   ' + cast(IdFactor AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'خرید' ,typeP = 2 ,IdFactor AS id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM ListFactorBuy INNER JOIN define_bank ON define_bank.id = ListFactorBuy.IdBankHavaleh ) UNION ALL ( SELECT DISTINCT ( CASE WHEN IdFactor IS NOT NULL THEN (N'شماره حواله مورد نظر در فاکتور برگشت از خرید به شماره' + '   ' + cast(IdFactor AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'برگشت از خرید' ,typeP = 3 ,IdFactor AS id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM ListFactorBackBuy INNER JOIN define_bank ON define_bank.id = ListFactorBackBuy.IdBankHavaleh ) UNION ALL ( SELECT DISTINCT ( CASE WHEN IdFactor IS NOT NULL THEN (N'شماره حواله مورد نظر در فاکتور فروش به شماره' + '   ' + cast(IdFactor AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'فروش' ,typeP = 4 ,IdFactor AS id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM ListFactorSell INNER JOIN define_bank ON define_bank.id = ListFactorSell.IdBankHavaleh ) UNION ALL ( SELECT DISTINCT ( CASE WHEN IdFactor IS NOT NULL THEN (N'شماره حواله مورد نظر در فاکتور برگشت از فروش به شماره' + '   ' + cast(IdFactor AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'برگشت از فروش' ,typeP = 5 ,IdFactor AS id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM ListFactorBackSell INNER JOIN define_bank ON define_bank.id = ListFactorBackSell.IdBankHavaleh ) UNION ALL ( SELECT DISTINCT ( CASE WHEN IdFactor IS NOT NULL THEN (N'شماره حواله مورد نظر در فاکتور خدمات به شماره' + '   ' + cast(IdFactor AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'خدمات' ,typeP = 6 ,IdFactor AS id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM ListFactorService INNER JOIN define_bank ON define_bank.id = ListFactorService.IdBankHavaleh ) UNION ALL ( SELECT DISTINCT ( CASE WHEN ListOtherCharge.id IS NOT NULL THEN (N'شماره حواله مورد نظر در سند هزینه به شماره' + '   ' + cast(ListOtherCharge.id AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'هزینه' ,typeP = 7 ,ListOtherCharge.id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM ListOtherCharge INNER JOIN define_bank ON define_bank.id = ListOtherCharge.IdBankHavaleh ) UNION ALL ( SELECT DISTINCT ( CASE WHEN IdFactor IS NOT NULL THEN (N'شماره حواله مورد نظر در سند هزینه فاکتور به شماره' + '   ' + cast(IdFactor AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = N'هزینه فاکتور خرید' ,typeP = 8 ,ListFactorCharge.Id ,IdBankHavaleh ,cast(FollowUpIdHavale AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM ListFactorCharge INNER JOIN define_bank ON define_bank.id = ListFactorCharge.IdBankHavaleh ) UNION ALL ( SELECT DISTINCT ( CASE WHEN havaleh_Id.IdsanadRelation IS NOT NULL THEN (N'شماره حواله مورد نظر در سند  به شماره' + '   ' + cast(havaleh_Id.IdsanadRelation AS NVARCHAR(max))) + '  ' + N' ثبت شده است' ELSE '' END ) AS TblName ,typeName = CASE WHEN Type_R = 0 THEN N'خرید' WHEN Type_R = 1 THEN N'برگشت از خرید' WHEN Type_R = 3 THEN N'فروش' WHEN Type_R = 4 THEN N'برگشت از فروش' WHEN Type_R = 8 THEN N'خدمات' WHEN Type_R = 16 THEN N'هزینه' WHEN Type_R = 17 THEN N'هزینه فاکتور خرید' WHEN Type_R = 12  THEN case when Get_Pay_Sanad.[State]=1 then N'پرداخت به طرف حساب' else N'دریافت از طرف حساب' end ELSE N'' END ,typeP = CASE WHEN Type_R = 0 THEN 2 WHEN Type_R = 1 THEN 3 WHEN Type_R = 3 THEN 4 WHEN Type_R = 4 THEN 5 WHEN Type_R = 8 THEN 6 WHEN Type_R = 16 THEN 7 WHEN Type_R = 17 THEN 8 WHEN Type_R = 12  THEN case when Get_Pay_Sanad.[State]=1 then 1 else 0 end ELSE N'' END ,havaleh_Id.IdsanadRelation AS Id ,Idbank ,cast(FollowUpId AS NVARCHAR) AS FollowUpIdHavale ,define_bank.n_bank AS NameBank FROM havaleh_Id INNER JOIN define_bank ON define_bank.id = havaleh_Id.Idbank left join Get_Pay_Sanad on Get_Pay_Sanad.Id=havaleh_Id.IdsanadRelation ) ) AS d WHERE FollowUpIdHavale IS NOT NULL AND FollowUpIdHavale > '0'", DataSource)
            ' Fill opens and closes the connection itself; the adapter is then released and only
            ' the filled table is kept.
            dapactin.Fill(dtsource)
            dapactin.Dispose()
            ' The table's DefaultView is kept in Dv so filtering later works on the loaded data
            ' without querying the database again.
            Dv = dtsource.DefaultView

            ' With column generation off, only the grid's designer columns appear. The row's type
            ' code and id are read back from cells "cln_Type" and "Cln_Id" when a document is
            ' opened.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dv


        Catch ex As Exception
            ' On any load failure the message and stack trace are logged and the form closes, so
            ' it is never shown with an unbound grid.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "GetData")

            Me.Close()
        End Try
    End Sub

    Private Sub TxtFollowupId_TextChanged(sender As Object, e As EventArgs) Handles TxtFollowupId.TextChanged
        Try
            ' An empty box clears the filter and shows every loaded row again.
            If String.IsNullOrEmpty(TxtFollowupId.Text) = True Then
                Dv.RowFilter = ""
            Else
                ' LIKE with % on both sides is a substring match on the text column: typing "12"
                ' keeps "4125" and "120". That is why the query casts the follow-up number to
                ' NVARCHAR.
                Dv.RowFilter = " FollowUpIdHavale Like '%" & TxtFollowupId.Text & "%'"
            End If
        Catch ex As Exception
            ' Errors here, such as Dv being Nothing or a malformed filter expression, are only
            ' logged; the form stays open.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "TxtFollowupId_TextChanged")

        End Try

    End Sub
    Private Sub TxtFollowupId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFollowupId.KeyPress
        ' Every non-digit keystroke is suppressed first. Char.IsNumber also accepts non-Latin
        ' Unicode digits, so those can still be typed.
        If (Char.IsNumber(e.KeyChar) = False) Then
            e.Handled = True
        End If


        ' Backspace and Tab are re-allowed after the digit check; without these two overrides they
        ' would be swallowed because they are not numbers.
        If (e.KeyChar = vbBack) Then
            e.Handled = False
        End If

        If (e.KeyChar = vbTab) Then
            e.Handled = False
        End If


    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' The row number is drawn by hand at the grid's right edge on every row paint, 1-based
        ' (RowIndex 0 shows "1"). The "row" caption is redrawn at a fixed y of 6 each time.
        If DGV.RowCount < 1000 Then
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                ' With 1000 or more rows the number starts 15 pixels further left (width minus 55
                ' instead of 40), leaving room for the extra digit.
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' A double-click opens the same document as the button, but only while the button is
        ' enabled. The handler gets Nothing arguments, which it does not read.
        If BtnShow.Enabled = True Then
            Me.BtnShow_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click

        ' With no rows a message is shown instead. When rows exist, CurrentRow is read directly,
        ' so a current row is expected.
        If DGV.RowCount > 0 Then
            ' The branches test cln_Type against 0 to 8, the typeP codes built by the query.
            ' Payment, receipt and charge codes (0, 1, 7, 8) open FrmGetPay; factor codes (2 to 6)
            ' open ManageFactor.
            If DGV.CurrentRow.Cells("cln_Type").Value = 0 Then
                Try
                    Using FrmNew = New FrmGetPay()
                        ' FrmGetPay is set up before ShowDialog so it opens straight on one
                        ' document. LCal gets "-11", a document kind is chosen from CmbSanad, and
                        ' the range checkboxes are ticked. The same id goes into both TxtSanad and
                        ' TxtSanad2, so the from-to range holds exactly that document.
                        FrmNew.LCal.Text = "-11"

                        ' CmbSanad item 0 is used for code 0, item 1 for code 1, item 4 for code 7
                        ' and item 3 for code 8, so these positions must follow the order of
                        ' FrmGetPay's list.
                        FrmNew.CmbSanad.Text = FrmNew.CmbSanad.Items(0)
                        FrmNew.ChkSanad.Checked = True
                        FrmNew.SanadAZ.Checked = True
                        FrmNew.SanadTA.Checked = True
                        FrmNew.TxtSanad.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        FrmNew.TxtSanad2.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        ' temp_showSanad is set last, after the search fields are filled and
                        ' before the modal dialog opens.
                        FrmNew.temp_showSanad = True
                        FrmNew.ShowDialog()
                        FrmNew.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click")
                End Try

            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 1 Then

                Try
                    Using FrmNew = New FrmGetPay()
                        FrmNew.LCal.Text = "-11"

                        ' Same setup as code 0 except CmbSanad item 1 is chosen, for STATE 1
                        ' payment records.
                        FrmNew.CmbSanad.Text = FrmNew.CmbSanad.Items(1)
                        FrmNew.ChkSanad.Checked = True
                        FrmNew.SanadAZ.Checked = True
                        FrmNew.SanadTA.Checked = True
                        FrmNew.TxtSanad.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        FrmNew.TxtSanad2.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        FrmNew.temp_showSanad = True
                        FrmNew.ShowDialog()
                        FrmNew.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click")
                End Try


            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 2 Then


                Try
                    Using frmmanagefactor_id = New ManageFactor()
                        ' ManageFactor gets fromConvert and ChkLimit set. The factor kind is
                        ' chosen by writing the kind's label into CmbFac, and the factor id goes
                        ' into TxtIdFac before the modal dialog opens.
                        frmmanagefactor_id.fromConvert = True
                        frmmanagefactor_id.ChkLimit.Checked = True

                        ' This label must match an entry text in ManageFactor's CmbFac, since it
                        ' is set through Text rather than by index.
                        frmmanagefactor_id.CmbFac.Text = "خرید"
                        frmmanagefactor_id.TxtIdFac.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        frmmanagefactor_id.ShowDialog()
                        frmmanagefactor_id.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click()")
                End Try

            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 3 Then

                Try
                    Using frmmanagefactor_id = New ManageFactor()
                        frmmanagefactor_id.fromConvert = True
                        frmmanagefactor_id.ChkLimit.Checked = True

                        ' Code 3 is the buy-return factor, the rows from ListFactorBackBuy or
                        ' Type_R 1.
                        frmmanagefactor_id.CmbFac.Text = "برگشت از خرید"
                        frmmanagefactor_id.TxtIdFac.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        frmmanagefactor_id.ShowDialog()
                        frmmanagefactor_id.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click()")
                End Try



            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 4 Then

                Try
                    Using frmmanagefactor_id = New ManageFactor()
                        frmmanagefactor_id.fromConvert = True
                        frmmanagefactor_id.ChkLimit.Checked = True

                        ' Code 4 is the sell factor, the rows from ListFactorSell or Type_R 3.
                        frmmanagefactor_id.CmbFac.Text = "فروش"
                        frmmanagefactor_id.TxtIdFac.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        frmmanagefactor_id.ShowDialog()
                        frmmanagefactor_id.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click()")
                End Try
            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 5 Then


                Try
                    Using frmmanagefactor_id = New ManageFactor()
                        frmmanagefactor_id.fromConvert = True
                        frmmanagefactor_id.ChkLimit.Checked = True

                        ' Code 5 is the sell-return factor, the rows from ListFactorBackSell or
                        ' Type_R 4.
                        frmmanagefactor_id.CmbFac.Text = "برگشت از فروش"
                        frmmanagefactor_id.TxtIdFac.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        frmmanagefactor_id.ShowDialog()
                        frmmanagefactor_id.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click()")
                End Try


            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 6 Then

                Try
                    Using frmmanagefactor_id = New ManageFactor()
                        frmmanagefactor_id.fromConvert = True
                        frmmanagefactor_id.ChkLimit.Checked = True
                        ' Code 6 is the service factor, the rows from ListFactorService or Type_R
                        ' 8.
                        frmmanagefactor_id.CmbFac.Text = "خدمات"
                        frmmanagefactor_id.TxtIdFac.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        frmmanagefactor_id.ShowDialog()
                        frmmanagefactor_id.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click()")
                End Try

            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 7 Then

                Try
                    Using FrmNew = New FrmGetPay()
                        FrmNew.LCal.Text = "-11"

                        ' Code 7 covers ListOtherCharge rows and Type_R 16; CmbSanad item 4 is
                        ' used.
                        FrmNew.CmbSanad.Text = FrmNew.CmbSanad.Items(4)
                        FrmNew.ChkSanad.Checked = True
                        FrmNew.SanadAZ.Checked = True
                        FrmNew.SanadTA.Checked = True
                        FrmNew.TxtSanad.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        FrmNew.TxtSanad2.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        FrmNew.temp_showSanad = True
                        FrmNew.ShowDialog()
                        FrmNew.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click()")
                End Try
            ElseIf DGV.CurrentRow.Cells("cln_Type").Value = 8 Then

                Try
                    Using FrmNew = New FrmGetPay()
                        FrmNew.LCal.Text = "-11"

                        ' Code 8 covers ListFactorCharge rows and Type_R 17; CmbSanad item 3 is
                        ' used.
                        FrmNew.CmbSanad.Text = FrmNew.CmbSanad.Items(3)
                        FrmNew.ChkSanad.Checked = True
                        FrmNew.SanadAZ.Checked = True
                        FrmNew.SanadTA.Checked = True
                        FrmNew.TxtSanad.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        FrmNew.TxtSanad2.Text = DGV.CurrentRow.Cells("Cln_Id").Value
                        FrmNew.temp_showSanad = True
                        FrmNew.ShowDialog()
                        FrmNew.Dispose()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSerchFollowUpIdHavale", "BtnOk_Click()")
                End Try
            Else
                ' Reached for any type code outside 0 to 8; a message is shown and no form opens.
                MessageBox.Show("سندی یافت نشد مجددا تلاش کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("سندی برای نمایش وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
End Class
