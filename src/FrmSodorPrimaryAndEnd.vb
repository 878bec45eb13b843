' Lets the user issue an opening, account-closing or end-of-period voucher for the date in
' TxtDate. Load checks the access string, logs the entry and fills the date, which is fixed when a
' caller has set StrDate first. On a click, the checked radio button picks a path. Each path runs
' a count query on ListsanadDouble into a form-level field and reads that field right away; if a
' voucher already exists it asks before reissuing, then calls ActionPrimaryAndEndSand. The end
' path first checks the Define_Coding flags and the SanadState=1 rows, and each query opens and
' closes ConectionBank itself.
Imports System.Data.SqlClient

Public Class FrmSodorPrimaryAndEnd

    ''' <summary>
    ''' Count of ListsanadDouble rows with statusonbalancesheet=0, set by AreYouEditPrim and read by
    ''' the click handler straight after; a failed query leaves the earlier value.
    ''' </summary>
    Dim ExistsPrim As Int64 = 0
    ''' <summary>
    ''' Count of rows whose sanadtypename matches the closing type, set by
    ''' AreYouEditCloseAccounting.
    ''' </summary>
    Dim ExistsCloseAccunting As Int64 = 0
    ''' <summary>
    ''' Count of rows with statusonbalancesheet=2, set by AreYouEditEnd.
    ''' </summary>
    Dim ExistsEnd As Int64 = 0
    ''' <summary>
    ''' Count of rows with SanadState=1 and Active=1, set by AreYouHaveMoaghatSanad; any value of 1
    ''' or more stops the end voucher.
    ''' </summary>
    Dim CountMoaghatSanad As Int64 = 0
    Dim StatePrim As Boolean = True ' اگر مقدار ان تروسیت یعنی سند افتتاحیه و اگر فالس سند اختتامیه
    ''' <summary>
    ''' Number of top-level Define_Coding rows flagged StateTaraz=1, as left by the last
    ''' AreYouSetStateTaraz call.
    ''' </summary>
    Dim CountStateTaraz As Integer = 0
    ''' <summary>
    ''' Set by a caller before the form is shown. When it is non-empty, TxtDate is locked to it and
    ''' every count query adds D_date &lt;= StrDate.
    ''' </summary>
    Public StrDate As String = ""
    ''' <summary>
    ''' The form is hidden while access is checked, so a refused user never sees it; Me.Show below
    ''' displays it only after the checks pass.
    ''' </summary>
    Private Sub FrmSodorPrimaryAndEnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()
        PublicFunction.Access_Form = PublicFunction.Get_Access_Form("F174")
        ' A "-1" access string skips every access check and only logs the entry.
        If Access_Form <> "-1" Then

            If String.IsNullOrEmpty(PublicFunction.Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            ' The first character of the access string gates the whole form: 0 closes it. CDbl
            ' throws on a non-numeric character.
            If CDbl(PublicFunction.Access_Form.Substring(0, 1)) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If

            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "صدور سند افتتاحیه / اختتامیه", "ورود", "", "")
        Else
            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "صدور سند افتتاحیه / اختتامیه", "ورود", "", "")
        End If
        If Access_Form <> "-1" Then
            ' The second character gates issuing only: 0 leaves the form open but disables
            ' BtnSodor.
            If CDbl(PublicFunction.Access_Form.Substring(1, 1)) = 0 Then
                BtnSodor.Enabled = False
            End If
        End If
        Me.Show()
        If Not String.IsNullOrEmpty(StrDate) Then

            TxtDate.ThisText = StrDate
            TxtDate.Enabled = False
        Else
            TxtDate.ThisText = PublicFunction.GetDate(0)
        End If


    End Sub
    Private Function AreYouEditEnd() As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("Select  count(IdManualSanad) As ExistsEnd from ListsanadDouble where  " &
                                                                "statusonbalancesheet=2" & If(String.IsNullOrEmpty(StrDate), "", " And ListsanadDouble.D_date <= @D_date") & "", ConectionBank)
                If Not String.IsNullOrEmpty(StrDate) Then
                    cmd.Parameters.AddWithValue("@D_date", StrDate)
                End If
                ExistsEnd = cmd.ExecuteScalar
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSodorPrimaryAndEnd", "AreYouEditEnd")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as AreYouEditEnd, but it matches rows by sanadtypename instead of
    ''' statusonbalancesheet.
    ''' </summary>
    Private Function AreYouEditCloseAccounting() As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("Select  count(IdManualSanad) As ExistsPrim from ListsanadDouble where " &
                                                                "sanadtypename='بستن حساب'" & If(String.IsNullOrEmpty(StrDate), "", " And ListsanadDouble.D_date <= @D_date") & "", ConectionBank)
                If Not String.IsNullOrEmpty(StrDate) Then
                    cmd.Parameters.AddWithValue("@D_date", StrDate)
                End If
                ExistsCloseAccunting = cmd.ExecuteScalar
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSodorPrimaryAndEnd", "AreYouEditPrim")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same pattern, counting opening-voucher rows (statusonbalancesheet=0). Its False result makes
    ''' the opening path stop.
    ''' </summary>
    Private Function AreYouEditPrim() As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("Select  count(IdManualSanad) As ExistsPrim from ListsanadDouble where " &
                                                                "statusonbalancesheet=0 " & If(String.IsNullOrEmpty(StrDate), "", " And ListsanadDouble.D_date <= @D_date") & "", ConectionBank)
                If Not String.IsNullOrEmpty(StrDate) Then
                    cmd.Parameters.AddWithValue("@D_date", StrDate)
                End If
                ExistsPrim = cmd.ExecuteScalar
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSodorPrimaryAndEnd", "AreYouEditPrim")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same pattern, counting active rows with SanadState=1 up to StrDate when it is set.
    ''' </summary>
    Private Function AreYouHaveMoaghatSanad() As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("Select  count(IdManualSanad) As ExistsPrim from ListsanadDouble where " &
                                                                "SanadState=1 And Active=1 " & If(String.IsNullOrEmpty(StrDate), "", " And ListsanadDouble.D_date <= @D_date") & "", ConectionBank)
                If Not String.IsNullOrEmpty(StrDate) Then
                    cmd.Parameters.AddWithValue("@D_date", StrDate)
                End If
                CountMoaghatSanad = cmd.ExecuteScalar
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSodorPrimaryAndEnd", "AreYouEditPrim")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Makes sure at least one top-level account is flagged for the balance sheet. Zeroing the
    ''' count first means a failure before the first query reads as 0, and the caller then asks the
    ''' user to set the flags.
    ''' </summary>
    Private Function AreYouSetStateTaraz() As Boolean
        Try
            CountStateTaraz = 0
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using Cmd As New SqlCommand("SELECT Count(Id) FROM Define_Coding WHERE idkol = 0 AND StateTaraz = 1", ConectionBank)
                CountStateTaraz = Cmd.ExecuteScalar
            End Using
            ' Default flags are written only when no top-level row has StateTaraz=1, so flags the
            ' user has already set are never overwritten.
            If CountStateTaraz = 0 Then
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ' Groups 1–5, 10 and 11 get StateTaraz=1 and groups 6–9 get StateSodZyan=1. Only
                ' rows with idKol, Idmoein and IdTafsil all 0 change. If none of these groups
                ' exist, the recount stays 0.
                Using Cmd As New SqlCommand("update Define_Coding set StateTaraz = 1 , StateSodZyan = 0 where " &
                                            "Idgroup in(1,2,3,4,5,10,11) And idKol = 0 And Idmoein = 0 and IdTafsil = 0; " &
                                            "update Define_Coding set StateTaraz = 0 , StateSodZyan = 1 where " &
                                            "Idgroup in(6,7,8,9)And idKol = 0 And Idmoein = 0 and IdTafsil = 0", ConectionBank)
                    Cmd.ExecuteNonQuery()
                End Using

            End If
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ' Recounts after the possible update, so CountStateTaraz shows what is stored now and
            ' not the first result.
            Using Cmd As New SqlCommand("SELECT Count(Id) FROM Define_Coding WHERE idkol = 0 AND StateTaraz = 1", ConectionBank)
                CountStateTaraz = Cmd.ExecuteScalar
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If


            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSodorPrimaryAndEnd", "AreYouSetStateTaraz")
            Return False
        End Try
    End Function
    Private Sub BtnSodor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSodor.Click
        ' Issuing is refused when AllowSaveBeforeStartDate is set and StartDate is greater than
        ' the entered date. The two are compared as strings.
        If AllowSaveBeforeStartDate And StartDate > TxtDate.ThisText Then
            MessageBox.Show("" & vbCrLf & "کاربر گرامی" & vbCrLf & vbCrLf & vbCrLf & _
                                " ثبت با تاریخ کوچکتر از تاریخ شروع دوره مالی امکان پذیر نیست " & vbCrLf & vbCrLf & vbCrLf & _
                                " تاریخ شروع دوره  :  " & PublicFunction.StartDate, "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Runs before any voucher type is handled, so every path below sees its effect.
        Alter_ListsanadDouble_IdUserAuto()
        If RdBtnPrimary.Checked Then
            If Not AreYouEditPrim() Then
                Exit Sub
            End If
            ' An existing opening voucher needs a Yes before reissuing. The message says the old
            ' voucher is cancelled and replaced; answering No does nothing.
            If ExistsPrim >= 1 Then
                Dim msg As String = MessageBox.Show("کاربر گرامی سند افتتاحیه پیش از این در سیستم صادر شده است." & _
                                      " با صدور مجدد٬ سند قبلی ابطال شده و سند فعلی جایگزین خواهد شد." & _
                                      "آیا تمایل به صدور مجدد دارید ؟  ", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If msg = vbYes Then
                    ' A result of 1 closes the form; any other value leaves it open so the user
                    ' can retry.
                    Dim St As Integer = ActionPrimaryAndEndSand.Primary(TxtDate.ThisText)
                    If St = 1 Then
                        Me.Close()
                    End If
                End If
            Else
                Dim St As Integer = ActionPrimaryAndEndSand.Primary(TxtDate.ThisText)
                If St = 1 Then
                    Me.Close()
                End If
            End If
        ElseIf RdBtnCloseAccounting.Checked Then
            ' The returned Boolean is not checked here, so the following test reads whatever
            ' ExistsCloseAccunting holds.
            AreYouEditCloseAccounting()
            If ExistsCloseAccunting >= 1 Then
                Dim msg As String = MessageBox.Show("کاربر گرامی سند بستن حساب پیش از این در سیستم صادر شده است." & _
                                      " با صدور مجدد٬ سند قبلی ابطال شده و سند فعلی جایگزین خواهد شد." & _
                                      "آیا تمایل به صدور مجدد دارید ؟  ", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If msg = vbYes Then
                    Dim St As Integer = ActionPrimaryAndEndSand.CloseAccounting(TxtDate.ThisText)
                    If St = 1 Then
                        Me.Close()
                    End If
                End If
            Else
                Dim St As Integer = ActionPrimaryAndEndSand.CloseAccounting(TxtDate.ThisText)
                If St = 1 Then
                    Me.Close()
                End If
            End If
        ElseIf RdBtnEnd.Checked Then
            ' Checks the flags first. If none are set, it opens Frm_SarFasl so the user can set
            ' them, then checks again and stops only if they are still missing.
            AreYouSetStateTaraz()
            If CountStateTaraz = 0 Then
                MessageBox.Show("لطفا ابتدا از بخش تعریف کدینگ های حساب ماهیت ترازنامه ایی و یا سودزیان بودن گروه های کدینگ را تعیین کنید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Using FrmSarfasl As New Frm_SarFasl
                    FrmSarfasl.ShowDialog()
                End Using
                AreYouSetStateTaraz()
                If CountStateTaraz = 0 Then
                    MessageBox.Show("لطفا ابتدا از بخش تعریف کدینگ های حساب ماهیت ترازنامه ایی و یا سودزیان بودن گروه های کدینگ را تعیین کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            If Not AreYouHaveMoaghatSanad() Then
                Exit Sub
            End If

            ' While rows with SanadState=1 remain, the end voucher is not issued. The conversion
            ' form opens instead, and the user must click again afterwards.
            If CountMoaghatSanad >= 1 Then
                MessageBox.Show("لطفا برای صدور سند پایان دوره وضعیت اسناد موقت را تعیین کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Try
                    Using FrmConverTemSanadToPermanent As New FrmConvertTemSanadToPermanent
                        ' Turns on that form's conversion mode before it is shown.
                        FrmConverTemSanadToPermanent.StateConvert = True
                        ' Passes the fixed date and locks that form's date and RadioButton1, so it
                        ' works within the same date limit as this form.
                        If Not String.IsNullOrEmpty(StrDate) Then
                            FrmConverTemSanadToPermanent.FarsiDate1.ThisText = StrDate
                            FrmConverTemSanadToPermanent.RadioButton1.Enabled = False
                            FrmConverTemSanadToPermanent.FarsiDate1.Enabled = False
                        Else
                            FrmConverTemSanadToPermanent.FarsiDate1.ThisText = PublicFunction.GetDate(0)
                        End If
                        FrmConverTemSanadToPermanent.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSodorPrimaryAndEnd", "BtnSodor_Click")

                End Try
            Else
                ' Reached only when no SanadState=1 rows are counted; then the usual
                ' exists/confirm/issue sequence runs for the end voucher.
                AreYouEditEnd()
                If ExistsEnd >= 1 Then
                    Dim msg As String = MessageBox.Show("کاربر گرامی سند اختتامی پیش از این در سیستم صادر شده است." & _
                                          " با صدور مجدد٬ سند قبلی ابطال شده و سند فعلی جایگزین خواهد شد." & _
                                          "آیا تمایل به صدور مجدد دارید ؟  ", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If msg = vbYes Then
                        Dim St As Integer = ActionPrimaryAndEndSand.EndSanad(TxtDate.ThisText)
                        If St = 1 Then
                            Me.Close()
                        End If
                    End If
                Else
                    Dim St As Integer = ActionPrimaryAndEndSand.EndSanad(TxtDate.ThisText)
                    If St = 1 Then
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so StatePrim follows whichever of
    ''' these two radio buttons changed last, even when RdBtnCloseAccounting is the one being
    ''' selected.
    ''' </summary>
    Private Sub RdBtnPrimary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnPrimary.CheckedChanged
        StatePrim = True
    End Sub

    Private Sub RdBtnEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtnEnd.CheckedChanged
        StatePrim = False
    End Sub
End Class
