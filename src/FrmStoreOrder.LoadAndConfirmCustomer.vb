' Sets up the store order window: it checks the user's access code, loads orders for a date range
' and filters them into the grid, and links an order's customer to an account through a modal
' dialog. Load runs the access check and enables buttons; Shown fetches the orders and clears
' FirstLoad. Until FirstLoad is cleared, BtnShow_Click does nothing. OrderList, LastDate1 and
' LastDate2 act as a cache shared by Shown and BtnShow_Click, so orders are fetched again only
' when the date range changes. After the customer dialog closes, the customer data and the grid
' are refreshed.
Imports CYVOVO.BOL.StoreObjectProperties
Imports CYVOVO.Classes

Partial Public Class FrmStoreOrder
    Inherits System.Windows.Forms.Form

    Private Sub FrmStoreOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Access_Form = Get_Access_Form("F262")
        ' An access code of "-1" skips every check. An empty code means no rights were set, and a
        ' first digit of 0 blocks the form. In both of those cases a message is shown and the form
        ' closes before any data setup runs.
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
                Exit Sub
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        SetButton()
        Alter_And_Create_Store_Table()

        Me.ChkDate.Checked = True
    End Sub

    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F262")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    Me.BtnShowOrder.Enabled = False
                    Me.BtnDel.Enabled = False
                    Me.BtnConfirmOrder.Enabled = False
                    Me.BtnConfirmCustomer.Enabled = False
                Else
                    ' Digit 0 of the access code turns the whole form on or off, and digits 1 to 4
                    ' each control one button. For example, the code "11011" leaves every button
                    ' enabled except BtnConfirmOrder.
                    If Access_Form.Substring(0, 1) = 0 Then
                        Me.BtnShowOrder.Enabled = False
                        Me.BtnDel.Enabled = False
                        Me.BtnConfirmOrder.Enabled = False
                        Me.BtnConfirmCustomer.Enabled = False
                    Else
                        If Access_Form.Substring(1, 1) = 0 Then Me.BtnShowOrder.Enabled = False
                        If Access_Form.Substring(2, 1) = 0 Then Me.BtnDel.Enabled = False
                        If Access_Form.Substring(3, 1) = 0 Then Me.BtnConfirmOrder.Enabled = False
                        If Access_Form.Substring(4, 1) = 0 Then Me.BtnConfirmCustomer.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any error here, such as a code shorter than five characters making Substring fail,
            ' is logged and the form closes.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmProfilePeople", "SetButton")
            Me.Close()
        End Try
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        Try
            If Me.DGV.CurrentRow IsNot Nothing Then
                If Not String.IsNullOrEmpty(Me.DGV.CurrentRow.Cells("ClnCustomerStat").Value) Then
                    ' A status of -2 marks a customer who can be saved from this row, so
                    ' BtnSaveCustomer appears only for that case. Any error while reading the cell
                    ' hides the button.
                    If Me.DGV.CurrentRow.Cells("ClnCustomerStat").Value = -2 Then
                        Me.BtnSaveCustomer.Visible = True
                    Else
                        Me.BtnSaveCustomer.Visible = False
                    End If
                Else
                    Me.BtnSaveCustomer.Visible = False
                End If
            Else
                Me.BtnSaveCustomer.Visible = False
            End If
        Catch ex As Exception
            Me.BtnSaveCustomer.Visible = False
        End Try
    End Sub

    Private Sub CmbStat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStat.SelectedIndexChanged
        ' Any change of status refilters the grid at once, with no need to press BtnShow.
        BtnShow_Click(Nothing, Nothing)
    End Sub

    Private Async Sub FrmStoreOrder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The form stays disabled during the awaited fetch so the user cannot start a second
            ' query. It is enabled again on every exit path.
            Me.Enabled = False

            If Me.SetData(Me.GetData) Then
                Me.FillCmbStat()
                Me.GetCustomerSync()
                Me.GetStoreSetting()
                Me.ChkStat.Checked = True
                ' Setting the index raises CmbStat_SelectedIndexChanged. BtnShow_Click ignores
                ' that call because FirstLoad is cleared only further down.
                Me.CmbStat.SelectedIndex = 1

                ' The dates used for the first fetch are stored so that BtnShow_Click can tell
                ' when a new fetch is needed.
                LastDate1 = FarsiDate1.ThisText
                LastDate2 = FarsiDate2.ThisText
                Me.OrderList = Await SyncGetOrder(FarsiDate1.ThisText, FarsiDate2.ThisText, True)
                Me.Enabled = True
                Me.ChkDate.Checked = True
                Me.FirstLoad = False
                Application.DoEvents()
                BtnShow_Click(Nothing, Nothing)
            End If
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreOrder", "FrmStoreOrder_Shown")
        End Try
    End Sub

    Private Async Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click

        If Not Me.FirstLoad Then
            Try
                Me.Enabled = False

                ' Orders are fetched again only when either date box differs from the last fetched
                ' range. Otherwise the filter runs on the cached OrderList.
                If LastDate1 <> FarsiDate1.ThisText Or LastDate2 <> FarsiDate2.ThisText Then
                    Me.OrderList.Clear()
                    Me.OrderList = Await SyncGetOrder(FarsiDate1.ThisText, FarsiDate2.ThisText, Me.ChkDate.Checked)
                    LastDate1 = FarsiDate1.ThisText
                    LastDate2 = FarsiDate2.ThisText
                End If

                ' Each condition is applied only when its checkbox or radio button is active and
                ' its text is not empty; otherwise it evaluates to True and passes every order.
                ' For example, with RdoOrderNumber checked and TxtOrderNumber set to "15", only
                ' the order with id 15 is kept. The dates are compared as Shamsi date strings.
                Dim OL = From x In OrderList
                         Where If(ChkDate.Checked And ChkDate.Checked, (MiladiToShamsi(x.date_created.Value.ToShortDateString) >= FarsiDate1.ThisText And MiladiToShamsi(x.date_created.Value.ToShortDateString) <= FarsiDate2.ThisText), True) _
                                And If(ChkStat.Checked And CmbStat.Text <> "", ChangeToStandardStatus(x.status) = CmbStat.SelectedValue, True) _
                                And If(RdoOrderNumber.Checked And TxtOrderNumber.Text <> "", x.id = CInt(TxtOrderNumber.Text), True) _
                                And If(RdoPeople.Checked And TxtIdPeople.Text <> "", x.customer_id = GetIdCustomerWp(CInt(TxtIdPeople.Text)), True)

                SetDataview(OL)
                Me.Enabled = True
            Catch ex As Exception
                Me.Enabled = True
                GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreOrder", "BtnShow_Click")
            End Try
        End If
    End Sub

    Private Async Sub BtnConfirmCustomer_Click(sender As Object, e As EventArgs) Handles BtnConfirmCustomer.Click
        Try
            If Me.DGV.CurrentRow Is Nothing Then
                MessageBox.Show("سطری برای تایید سفارش دهنده انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Exit Sub
            End If

            ' ClnCustomerStat holds status codes: -1 means the customer lookup failed, a value
            ' above 0 means the customer is already linked, and -2 means an unlinked customer, who
            ' must have a phone number before confirming.
            If Me.DGV.CurrentRow.Cells("ClnCustomerStat").Value = -1 Then
                MessageBox.Show("در حین دریافت وضعیت طرف حساب خطایی رخ داده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Exit Sub
            End If

            If Me.DGV.CurrentRow.Cells("ClnCustomerStat").Value > 0 Then
                MessageBox.Show("سفارش دهنده این سفارش قبلا با طرف حساب (" & DGV.CurrentRow.Cells("ClnPeopleName").Value.ToString & ") ارتباط داده شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Exit Sub
            End If

            If Me.DGV.CurrentRow.Cells("ClnCustomerStat").Value = -2 Then
                If String.IsNullOrEmpty(Me.DGV.CurrentRow.Cells("ClnTell").Value) Then
                    MessageBox.Show("جهت تایید مشتری ثبت شماره تلفن مشتری ضروری است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                    Exit Sub
                End If
            End If

            Me.Enabled = False
            Application.DoEvents()
            ' The row index is kept so the same row can be selected again after the grid is
            ' rebuilt.
            Dim idx = Me.DGV.CurrentRow.Index
            Using FSC As New FrmStoreCustomerSync
                Dim OL = (From x In OrderList
                          Where x.id = DGV.CurrentRow.Cells("ClnId").Value).ElementAt(0)
                ' A customer_id of 0 belongs to a guest order, so there is no customer record to
                ' fetch or confirm.
                If OL.customer_id = 0 Then
                    MessageBox.Show("این سفارش توسط مشتری مهمان ثبت شده است و طرف حساب آن قابل تایید نیست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                    Me.Enabled = True
                    Exit Sub
                End If

                FSC.Customer = Await SyncGetCustomer(OL.customer_id)

                ' CustomerType is False only for the unlinked (-2) case; all other statuses pass
                ' True to the dialog.
                FSC.CustomerType = If(Me.DGV.CurrentRow.Cells("ClnCustomerStat").Value = -2, False, True)
                FSC.ShowDialog()
                FSC.Dispose()
            End Using
            ' The customer data is reloaded so the rebuilt grid shows the link the dialog may have
            ' made.
            Me.GetCustomerSync()

            ' When the dates still match LastDate1 and LastDate2, BtnShow_Click reaches no Await,
            ' so the grid is rebuilt before the row is selected again.
            BtnShow_Click(Nothing, Nothing)
            Try
                Me.DGV.Focus()
                ' If the refilter left fewer rows than idx, the selection fails and the empty
                ' Catch ignores the error.
                Me.DGV.Rows(idx).Cells("ClnPeopleName").Selected = True
            Catch ex As Exception

            End Try

            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreOrder", "BtnConfirmCustomer_Click")
        End Try
    End Sub

End Class
