' Deletes the selected order on the server and reloads orders for a date range. Both handlers keep
' the shared OrderList in step and redraw it through BtnShow_Click.
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CYVOVO.BOL

Partial Public Class FrmStoreOrder
    Inherits System.Windows.Forms.Form

#Region "Declare"



    Private Async Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        Try
            If Not DGV.CurrentRow Is Nothing Then
                Dim MDG As MsgBoxResult = MessageBox.Show("برای حذف سفارش انتخابی مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                If MDG = MsgBoxResult.Yes Then
                    Dim SelId As Object = DGV.CurrentRow.Cells("ClnId").Value
                    ' CInt fails on a blank or non-numeric ClnId cell, and that error goes to
                    ' GetError.
                    Dim rs = Await StoreObjectProperties.SyncDeleteOrder(CInt(SelId))

                    If rs Then
                        ' ElementAt(0) throws if no entry in OrderList has this id.
                        Dim OP = (From x In OrderList Where x.id = SelId).ElementAt(0)
                        ' The local entry is removed only after the server reports success.
                        OrderList.Remove(OP)
                        BtnShow_Click(Nothing, Nothing)
                    End If

                End If
            Else
                MessageBox.Show("سفارشی برای حذف کردن انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreOrder", "BtnDel_Click")
        End Try
    End Sub

    Private Async Sub BtnGetOrders_Click(sender As Object, e As EventArgs) Handles BtnGetOrders.Click
        Try
            ' The form is disabled while awaiting, so clicks can't overlap, and both paths enable
            ' it again.
            Me.Enabled = False
            OrderList.Clear()
            ' The returned list replaces the cleared one outright.
            OrderList = Await StoreObjectProperties.SyncGetOrder(FarsiDate1.ThisText, FarsiDate2.ThisText, ChkDate.Checked)
            Me.Enabled = True
            BtnShow_Click(Nothing, Nothing)
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreOrder", "BtnGetOrders_Click")
        End Try
    End Sub



#End Region


End Class
