' Two handlers of the store order form work on the grid's current row and the matching entry in
' OrderList by id. One sends a new status to the store through SyncUpdateOrder and, only on
' success, copies it into OrderList and the selected row. The other runs only for guest orders
' with a phone: it looks up existing people by that phone, then opens FrmStoreCustomerSync
' prefilled from the order's billing data and reloads the grid afterwards.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Net.Http

Partial Public Class FrmStoreOrder
    Inherits System.Windows.Forms.Form

    Private Async Function CheangOrderStat(IdOrder As Integer, NewStat As String) As Task(Of Boolean)
        Try
            ' ElementAt(0) throws when no order has this id, so the Catch logs it and the function
            ' returns False.
            Dim CurrentBarnameHamkari = OrderList.Where(Function(x) x.id = IdOrder).ElementAt(0)
            Dim CurrentOrderUpdateStatus = New BOL.StoreObjectProperties.OrderUpdateStatus()
            CurrentOrderUpdateStatus.status = NewStat
            If Await BOL.StoreObjectProperties.SyncUpdateOrder(IdOrder, CurrentOrderUpdateStatus) = True Then
                OrderList.Where(Function(x) x.id = IdOrder).ElementAt(0).status = NewStat
                ' These writes go to DGV.CurrentRow, so the changed order's row must still be
                ' selected when the call returns.
                DGV.CurrentRow.Cells("ClnState1").Value = NewStat
                DGV.CurrentRow.Cells("ClnState").Value = "تکمیل شده"
            Else
                Return False
            End If
            ' A rejected update or an exception gives
            ' False.
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "CheangOrderStat")
            Return False
        End Try
    End Function


    Private Async Sub BtnSaveCustomer_Click(sender As Object, e As EventArgs) Handles BtnSaveCustomer.Click
        Try
            ' Only rows whose ClnCustomerStat is -2 go on; any other value shows a notice and
            ' stops.
            If DGV.CurrentRow.Cells("ClnCustomerStat").Value <> -2 Then
                MessageBox.Show("ثبت مشتری فقط برای مشتری مهمان امکان پذیر است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            If String.IsNullOrEmpty(DGV.CurrentRow.Cells("ClnTell").Value) = True Then
                MessageBox.Show("شماره تلفنی برای مشتری مهمان ثبت نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            Dim DtTell As New DataTable
            ' A phone matching either Tell1 or Tell2 counts. isnull turns null phones into empty
            ' text so the notice below can join them.
            Using Da As New SqlDataAdapter("Select Id,Nam,isnull(Tell1,'') As Tell1,isnull(Tell2,'') As Tell2 From Define_People where Tell1 = @Tell Or Tell2 = @Tell", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Tell", CStr(DGV.CurrentRow.Cells("ClnTell").Value))
                Da.Fill(DtTell)
            End Using
            If DtTell.Rows.Count > 0 Then
                ' Only the first matching person is reported.
                MessageBox.Show("این مشتری قبلا با شماره تماس (" & DtTell.Rows(0).Item("Tell1") & " - " & DtTell.Rows(0).Item("Tell2") & ") در طرف حساب های آلفا با نام (" & DtTell.Rows(0).Item("Nam") & ") و کد (" & DtTell.Rows(0).Item("Id") & ") ثبت شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            ' The form stays disabled during the dialog and reload; every exit after this point,
            ' including the Catch, re-enables it.
            Enabled = False
            Application.DoEvents()
            ' The index is kept because BtnShow_Click reloads the grid rows.
            Dim CureentrIndex As Integer = DGV.CurrentRow.Index
            Using FrmSave = New FrmStoreCustomerSync()
                Dim ObjOrder = OrderList.Where(Function(x) x.id = DGV.CurrentRow.Cells("ClnId").Value).ElementAt(0)
                ' A nonzero customer_id means the order already has a linked customer, so nothing
                ' is created.
                If ObjOrder.customer_id <> 0 Then
                    MessageBox.Show("این سفارش توسط مشتری مهمان ثبت نشده است و طرف حساب آن قبلا تایید شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Enabled = True
                    Exit Sub
                End If
                ' Id 0 is passed as the record id, and the billing phone fills both the user name
                ' and the phone field.
                FrmSave.TxtId.Text = 0
                FrmSave.TxtName.Text = ObjOrder.billing.first_name
                FrmSave.TxtLastName.Text = ObjOrder.billing.last_name
                FrmSave.TxtEmail.Text = ObjOrder.billing.email
                FrmSave.TxtUserName.Text = ObjOrder.billing.phone
                FrmSave.TxtCountry.Text = ObjOrder.billing.country
                FrmSave.TxtState.Text = ObjOrder.billing.state
                FrmSave.TxtCity.Text = ObjOrder.billing.city
                FrmSave.TxtTell.Text = ObjOrder.billing.phone
                FrmSave.TxtCompany.Text = ObjOrder.billing.company
                FrmSave.TxtAddress1.Text = ObjOrder.billing.address_1
                FrmSave.TxtAddress2.Text = ObjOrder.billing.address_2
                FrmSave.TxtPostalCose.Text = ObjOrder.billing.postcode
                FrmSave.CustomerType = False
                FrmSave.ShowDialog()
                FrmSave.Dispose()
            End Using

            GetCustomerSync()
            BtnShow_Click(Nothing, Nothing)
            ' Failing to select the saved index, for example when the reloaded grid has fewer
            ' rows, is ignored.
            Try
                DGV.Focus()
                DGV.Rows(CureentrIndex).Cells("ClnPeopleName").Selected = True
            Catch
            End Try
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "BtnSaveCustomer_Click")
        End Try
    End Sub


End Class
