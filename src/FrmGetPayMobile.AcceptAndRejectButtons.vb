' Handles the accept and reject buttons for mobile receipt documents listed in the DGV grid, where
' the row's Cln_Kindsanad value gives the state (1 accepted, -1 rejected, anything else still
' open). Rejecting or restoring a rejected document writes Confirm and RejectReason straight to
' Mobile_Get_Pay_Sanad over the shared ConectionBank, logs the change through TraceUser, then
' reloads the grid with FillDgv. Accepting hands the row's values to FrmGetMoneyMobile and can
' print the result afterwards.
Imports System.Data.SqlClient
Partial Public Class FrmGetPayMobile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to BtnCancel, this handler does two jobs: on a rejected row it offers to put the
    ''' document back to open, and on any other row it offers to reject it.
    ''' </summary>
    Private Sub BtnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click

        If DGV.CurrentRow Is Nothing Then Exit Sub



        ' The DBNull test comes first so the late-bound comparison with -1 is never made on a null
        ' cell.
        If DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value IsNot DBNull.Value AndAlso DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = -1 Then
            Dim r As String = MessageBox.Show("این سند نظر قبلا رد شده، برای برگرداندن دوباره آن به حالت در جریان مطمئن هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If r = vbYes Then
                ' Parsed as (State = Open) = False, so the connection is opened only when it is
                ' not already open.
                If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
                Using Cm = New SqlClient.SqlCommand("update Mobile_Get_Pay_Sanad set Confirm=0,RejectReason=N'' where id=@Id", ConectionBank)
                    Cm.Parameters.AddWithValue("@Id", DGV.Item("Cln_Id", DGV.CurrentRow.Index).Value)
                    Cm.ExecuteNonQuery()
                End Using
                ' Related check rows linked by IdSanad are also reset to Confirm=0, so the
                ' document and its checks return to open together.
                Using CmChk = New SqlClient.SqlCommand("update Mobile_Chk_Get_Pay set Confirm=0 where IdSanad= @Id", ConectionBank)
                    CmChk.Parameters.AddWithValue("@Id", DGV.Item("Cln_Id", DGV.CurrentRow.Index).Value)
                    CmChk.ExecuteNonQuery()
                End Using
                ' The connection is closed again, leaving ConectionBank closed for the next
                ' handler that opens it.
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "دریافت از طرف حساب موبایل", "تغییر وضعیت", "تغییر وضعیت دوباره به در جریان", "")

                FillDgv()
            End If
        Else


            ' A negative Cln_IdPeople blocks rejection, and the same check also guards the accept
            ' button.
            If DGV.Item("Cln_IdPeople", DGV.CurrentRow.Index).Value < 0 Then
                MessageBox.Show("طرف حساب تایید نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Accepted ("1") or rejected ("-1") rows only get a warning, so a document cannot be
            ' rejected twice or rejected after acceptance.
            If DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value IsNot DBNull.Value AndAlso (DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "1" Or DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "-1") Then
                If DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "1" Then
                    MessageBox.Show("این سند قبلا تایید شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "-1" Then
                    MessageBox.Show("این سند قبلا رد شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                Dim r As String = MessageBox.Show("ايا مي خواهيد سند دریافتی انتخاب شده رد شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If r = vbYes Then
                    ' The reason dialog is closed and disposed before StrMobileGetPayReasonReject
                    ' is read below, so the value must be stored there before the dialog returns.
                    Using Frm = New FrmReasonReject
                        Frm.ShowDialog()
                    End Using
                    If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
                    Using Cmd = New SqlClient.SqlCommand("update Mobile_Get_Pay_Sanad set Confirm=-1,RejectReason=@Reason where id=@Id", ConectionBank)
                        ' If the reason variable is Nothing, an empty string is saved instead of a
                        ' database null.
                        Cmd.Parameters.AddWithValue("@Reason", If(StrMobileGetPayReasonReject, ""))
                        Cmd.Parameters.AddWithValue("@Id", DGV.Item("Cln_Id", DGV.CurrentRow.Index).Value)
                        Cmd.ExecuteNonQuery()
                    End Using
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

                    TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "دریافت از طرف حساب موبایل", "تغییر وضعیت", "تغییر وضعیت به رد", "")
                End If
                ' The grid is reloaded here even when the user answers No to the question.
                FillDgv()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Opens FrmGetMoneyMobile for an open document, fills it from the current row, and lets that
    ''' form complete the acceptance.
    ''' </summary>
    Private Sub BtnAccept_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAccept.Click

        If DGV.CurrentRow Is Nothing Then Exit Sub

        ' This is the same counterparty check as in the reject path: a negative id stops
        ' acceptance before the form opens.
        If DGV.Item("Cln_IdPeople", DGV.CurrentRow.Index).Value < 0 Then
            MessageBox.Show("طرف حساب تایید نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value IsNot DBNull.Value AndAlso (DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "1" Or DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "-1") Then
            If DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "1" Then
                MessageBox.Show("این سند قبلا تایید شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "-1" Then
                MessageBox.Show("این سند قبلا رد شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            Using Frm = New FrmGetMoneyMobile
                ' Visitor id becomes 0 when the cell is DBNull or an empty string. For example, an
                ' empty cell shows "0" instead of raising an error on the label.
                Frm.lblVisitorId.Text = If(DGV.Item("Cln_VisitorId", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, If(String.IsNullOrEmpty(DGV.Item("Cln_VisitorId", DGV.CurrentRow.Index).Value), 0, DGV.Item("Cln_VisitorId", DGV.CurrentRow.Index).Value))
                Frm.TxtName.Text = DGV.Item("Cln_PeopleNam", DGV.CurrentRow.Index).Value
                Frm.TxtIdName.Text = DGV.Item("Cln_IdPeople", DGV.CurrentRow.Index).Value
                Frm.TxtCash.Text = DGV.Item("Cln_Cash", DGV.CurrentRow.Index).Value
                Frm.TxtDiscountC.Text = DGV.Item("Cln_Disc", DGV.CurrentRow.Index).Value
                Frm.Txtbank.Text = DGV.Item("Cln_MonHavale", DGV.CurrentRow.Index).Value
                Frm.TxtbankName.Text = DGV.Item("Cln_BankNam", DGV.CurrentRow.Index).Value
                Frm.TxtChk.Text = DGV.Item("Cln_MonChk", DGV.CurrentRow.Index).Value
                Frm.TxtIdsanad.Text = DGV.Item("Cln_Id", DGV.CurrentRow.Index).Value
                ' The form date comes from GetDate(0), not from the row, so the accepted document
                ' carries the current date.
                Frm.TxtDate.ThisText = GetDate(0)
                Frm.TxtIdBank.Text = DGV.Item("Cln_IdBankHavaleh", DGV.CurrentRow.Index).Value
                ' LIdFac falls back to 0 when the row has no system document id. That value is
                ' later converted with CLng for printing.
                Frm.LIdFac.Text = If(DGV.Item("Cln_IdSanadSystem", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, DGV.Item("Cln_IdSanadSystem", DGV.CurrentRow.Index).Value)
                Frm.TxtDisc.Text = If(DGV.Item("Cln_Desc", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("Cln_Desc", DGV.CurrentRow.Index).Value)
                Frm.TxtDisc_Cash.Text = If(DGV.Item("Cln_DescCash", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("Cln_DescCash", DGV.CurrentRow.Index).Value)
                Frm.TxtDiscbank.Text = If(DGV.Item("Cln_DescHavale", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("Cln_DescHavale", DGV.CurrentRow.Index).Value)
                Frm.TxtDisc_Chk.Text = If(DGV.Item("Cln_DescSellChk", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("Cln_DescSellChk", DGV.CurrentRow.Index).Value)
                Frm.TxtDisc_DisC.Text = If(DGV.Item("Cln_DescDiscount", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("Cln_DescDiscount", DGV.CurrentRow.Index).Value)
                Frm.TxtFollowupIdHavaleh.Text = If(DGV.Item("Cln_FollowUpIdHavale", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("Cln_FollowUpIdHavale", DGV.CurrentRow.Index).Value)
                ' The receiver fields are filled only when the distributor id and name are both
                ' non-null. Because And is used rather than AndAlso, both cells are always read.
                If Not (DGV.Item("Cln_DistributeId", DGV.CurrentRow.Index).Value Is DBNull.Value) And
                    Not (DGV.Item("Cln_DistributeName", DGV.CurrentRow.Index).Value Is DBNull.Value) Then
                    Frm.ChkReceiver.Checked = True
                    Frm.RdoDistributor.Checked = True
                    Frm.TxtReciver.Text = DGV.Item("Cln_DistributeName", DGV.CurrentRow.Index).Value
                    Frm.TxtIdReciver.Text = DGV.Item("Cln_DistributeId", DGV.CurrentRow.Index).Value
                End If
                Frm.ShowDialog()
                ' ----------------------------------------------Print Get Pay Mobile-------------------------------------------
                If Frm.ChkFactor.Checked = True Then
                    PrintGetpay(CLng(Frm.LIdFac.Text))
                End If
            End Using ' Frm
            ' The grid is reloaded after the form closes, so the row shows whatever state the
            ' acceptance form saved.
            FillDgv()
        End If
    End Sub
End Class
