''' <summary>
''' Lets a user pick an SMS message category from the SMS_Text table, see its default text, and save
''' a custom text with an on/off state back to that row. On load it checks form access and the SMS
''' setting, then fills the shared DataTable dt, which is bound to combo_part and read by row index
''' whenever the selection changes. Choosing a category loads its texts and state, and fills cb_word
''' with the placeholder words accepted for that category. The add button appends the chosen word in
''' brackets to the custom text. Saving updates the row by its part key, logs the action and reloads
''' dt so later selections show the saved values.
''' </summary>
Public Class SetSMSText
    ''' <summary>
    ''' Disposed and replaced on every reload, so it only ever holds the adapter from the latest
    ''' query.
    ''' </summary>
    Dim Dta_A As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds one row per category in the order the query returns them. The change handler reads
    ''' rows by combo_part.SelectedIndex, so row positions must match the combo's item order, which
    ''' they do because the combo is bound to this table.
    ''' </summary>
    Dim dt As New DataTable
    Private Sub SetSMSText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form code selects this form's rights string. A result of "-1" skips both access
        ' checks below.
        PublicFunction.Access_Form = PublicFunction.Get_Access_Form("F297")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(PublicFunction.Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            ElseIf CDbl(Access_Form.Substring(0, 1)) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If

        If Not PublicFunction.SMS Then
            MessageBox.Show("فعال نشده است SMS سرویس", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

        ' A height of 375 keeps the message row out of view. The handlers below switch to 402
        ' whenever lbl_Message is shown.
        Me.Size = New System.Drawing.Size(555, 375)
        lbl_Message.Visible = False
        setcopbopart()

    End Sub
    ''' <summary>
    ''' Reloads every category from SMS_Text and rebinds combo_part. Any exception goes to GetError
    ''' with the form and method names rather than being raised.
    ''' </summary>
    Private Sub setcopbopart()
        Try
            If Dta_A IsNot Nothing Then Dta_A.Dispose()
            ' Clear removes rows but keeps the columns, so Fill adds fresh rows into the same
            ' schema instead of appending duplicates.
            dt.Clear()
            Dta_A = New SqlClient.SqlDataAdapter("select partText,part,DefaultText,UserText,state from SMS_Text", PublicFunction.DataSource)
            Dta_A.Fill(dt)
            ' Binding shows partText to the user, while SelectedValue returns the part key that
            ' the save uses in its WHERE clause.
            combo_part.DataSource = dt
            combo_part.DisplayMember = "partText"
            combo_part.ValueMember = "part"
        Catch ex As Exception
            Call PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "SetSMSText", "setcopbopart")
        End Try
    End Sub
    Private Sub BtnSavetext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavetext.Click
        ' The minimum length applies only when the custom text is enabled. For example, four
        ' characters with the box checked are rejected, while an empty text with the box unchecked
        ' is saved.
        If chstate.Checked And UserText.Text.Length < 5 Then
            lbl_Message.Text = "تعداد کاراکتر متن اختصاصی کوتاه می باشد !"
            lbl_Message.ForeColor = Color.Red
            lbl_Message.Visible = True
            Me.Size = New System.Drawing.Size(555, 402)
            Exit Sub
        End If
        Try
            If Dta_A IsNot Nothing Then Dta_A.Dispose()
            ' The shared connection is opened only if needed, and it is closed again after the
            ' update and in the Catch block, so the next save starts from a closed state.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Command As New SqlClient.SqlCommand("Update SMS_Text SET UserText=@UserText, state=@ustate WHERE part=@part", PublicFunction.ConectionBank)
                With Command
                    .Parameters.AddWithValue("@UserText", Data.SqlDbType.NVarChar).Value = UserText.Text
                    ' CheckState converts to 0 for Unchecked and 1 for Checked. The change handler
                    ' reads this back with CBool, giving False or True.
                    .Parameters.AddWithValue("@ustate", Data.SqlDbType.Int).Value = chstate.CheckState
                    ' Only the row whose part equals the combo's selected key is updated.
                    .Parameters.AddWithValue("@part", Data.SqlDbType.BigInt).Value = combo_part.SelectedValue
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Records the save in the user trace, with the user id, the date from GetDate(0) and
            ' the current time.
            TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "تنظیم متن sms", "ذخیره ی متن", "", "")
            UserText.Text = ""
            DefaultText.Text = ""

            ' The message depends on the saved state: unchecked means the default text is in use,
            ' checked means the custom text was stored.
            If chstate.Checked = False Then
                lbl_Message.Text = "متن SMS به حالت پیش فرض تغییر کرد."
            Else
                lbl_Message.Text = "متن اختصاصی مورد نظر ثبت شد."
            End If
            Me.Size = New System.Drawing.Size(555, 402)
            lbl_Message.ForeColor = Color.Green
            lbl_Message.Visible = True
            ' Reloading refreshes dt, so the texts and state shown for a category match what was
            ' just written.
            setcopbopart()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Call PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "SetSMSText", "BtnSavetext_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Fills cb_word by comparing the displayed category text exactly. A category that matches no
    ''' branch leaves cb_word empty, and btnadd then does nothing.
    ''' </summary>
    Private Sub Set_cbword()
        cb_word.Items.Clear()
        If combo_part.Text = "معین طرف حساب" Or combo_part.Text = "گزارش دفتر کل" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("وضعیت")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "مدیریت چک(برگشتی)" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("صدور")
            cb_word.Items.Add("روز")
            cb_word.Items.Add("سر رسید")
            cb_word.Items.Add("برگشت")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("سریال")
            cb_word.Items.Add("بانک")
            cb_word.Items.Add("شعبه")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "مدیریت چک(در جریان وصول)" Or combo_part.Text = "مدیریت چک(وصول شده)" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("صدور")
            cb_word.Items.Add("روز")
            cb_word.Items.Add("سر رسید")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("سریال")
            cb_word.Items.Add("بانک")
            cb_word.Items.Add("شعبه")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "پیگیری وعده(مهلت گذشته)" Or combo_part.Text = "پیگیری وعده(مهلت مانده)" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("فاکتور")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("مهلت")
            cb_word.Items.Add("روز")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "پیگیری وعده(اخرین روز مهلت)" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("فاکتور")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("مهلت")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "ارسال اس ام اس عمومی" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("شهرستان")
            cb_word.Items.Add("شرکت")
            cb_word.Items.Add("تاریخ")
        ElseIf combo_part.Text = "خروجی فاکتور" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("فاکتور")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("تاریخ")
            cb_word.Items.Add("ترتیب")
            cb_word.Items.Add("ویزیتور")
            cb_word.Items.Add("راننده")
            cb_word.Items.Add("مامور توزیع")
            cb_word.Items.Add("وسیله حمل")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "ثبت فاکتور" Or combo_part.Text = "تایید فاکتور موبایلی" Or combo_part.Text = "ثبت فاکتور برگشتی" Or combo_part.Text = "مدیریت فاکتور" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("تاریخ")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("وضعیت")
            cb_word.Items.Add("حاصل")
            cb_word.Items.Add("شرکت")
            cb_word.Items.Add("فاکتور")
        ElseIf combo_part.Text = "رد فاکتور موبایلی" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("تاریخ")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "دریافت و پرداخت" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("نقدی")
            cb_word.Items.Add("فقره")
            cb_word.Items.Add("چک")
            cb_word.Items.Add("پوز")
            cb_word.Items.Add("تخفیف")
            cb_word.Items.Add("شرکت")
            cb_word.Items.Add("تاریخ")
            cb_word.Items.Add("وضعیت")
            cb_word.Items.Add("حاصل")
        ElseIf combo_part.Text = "سفارشگیر مشتری" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("کد")
            cb_word.Items.Add("پسورد")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "فراموشی رمزعبور" Then
            cb_word.Items.Add("پسورد")
            cb_word.Items.Add("شرکت")
        ElseIf combo_part.Text = "اعلان ثبت فاکتور موبایلی" Then
            cb_word.Items.Add("فاکتور")
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("ویزیتور")
            cb_word.Items.Add("نوع")
        ElseIf combo_part.Text = "ثبت فاکتور موبایلی" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("تاریخ")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("وضعیت")
            cb_word.Items.Add("حاصل")
            cb_word.Items.Add("شرکت")

        ElseIf combo_part.Text = "ثبت فاکتور سفارش گیر" Then
            cb_word.Items.Add("طرف حساب")
            cb_word.Items.Add("تاریخ")
            cb_word.Items.Add("مبلغ")
            cb_word.Items.Add("وضعیت")
            cb_word.Items.Add("حاصل")
            cb_word.Items.Add("شرکت")
        End If
        ' Preselects the first word so btnadd has a value without the user opening the list.
        If cb_word.Items.Count > 0 Then cb_word.SelectedIndex = 0
    End Sub

    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Me.Close()
    End Sub
    Private Sub chstate_CheckedChanged(sender As Object, e As EventArgs) Handles chstate.CheckedChanged
        ' Editing of the custom text follows the state box. btnadd checks this ReadOnly flag to
        ' decide whether it may insert a word.
        If chstate.Checked Then
            UserText.ReadOnly = False
        Else
            UserText.ReadOnly = True
        End If

    End Sub

    Private Sub combo_part_SelectedValueChanged(sender As Object, e As EventArgs) Handles combo_part.SelectedValueChanged
        ' The guard skips the handler while dt has no rows, such as before the first fill, when
        ' indexing by SelectedIndex would fail.
        If dt.Rows.Count > 0 Then
            If dt.Rows(combo_part.SelectedIndex).Item("UserText").GetType IsNot DBNull.Value Then
                UserText.Text = dt.Rows(combo_part.SelectedIndex).Item("UserText").ToString
            End If
            DefaultText.Text = dt.Rows(combo_part.SelectedIndex).Item("DefaultText").ToString
            ' Any nonzero state becomes True. Setting Checked also raises CheckedChanged, which
            ' updates UserText.ReadOnly to match.
            chstate.Checked = CBool(dt.Rows(combo_part.SelectedIndex).Item("state"))
            ' Rebuilds the placeholder list for the newly selected category.
            Set_cbword()
        End If
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        ' Nothing is inserted when no placeholder word is selected.
        If cb_word.Text = String.Empty Then Return
        If UserText.ReadOnly Then
            lbl_Message.Text = "متن اختصاصی را فعال کنید !"
            lbl_Message.ForeColor = Color.Red
            lbl_Message.Visible = True
            Me.Size = New System.Drawing.Size(555, 402)
        Else
            ' AppendText always adds at the end of the text, not at the caret. For example, the
            ' word X becomes "[X]" after the existing text.
            UserText.AppendText("[" + cb_word.Text + "]")
        End If
    End Sub
End Class
