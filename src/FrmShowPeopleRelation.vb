' Lists the tables that hold rows pointing at one account, identified by PeopleId, and lets the
' user delete those rows from a fixed set of tables. The caller fills Dt, PeopleId and PeopleName
' before the form loads. Load writes the caption and copies each Dt row into the grid, turning the
' table name into a display label and marking deletable tables with a delete label. Clicking that
' label's cell runs a DELETE on the table's foreign-key column through the shared ConectionBank
' connection, records it with TraceUser and removes the grid row.
Imports System.Data.SqlClient
Public Class FrmShowPeopleRelation
    ''' <summary>
    ''' Expected to carry TableName, RowCount and FKColumnName columns; a missing column throws
    ''' inside SetFormName and is passed to GetError.
    ''' </summary>
    Public Dt As New DataTable
    Public PeopleId As String = ""
    Public PeopleName As String = ""
    Private Sub FrmShowPeopleRelation_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GrBox.Text = "روابط تعریف شده برای طرف حساب : " & PeopleName & "    کد طرف حساب: " & PeopleId
        SetFormName()
    End Sub
    Private Sub SetFormName()
        Try
            ' The values are added in grid column order: label, table name, row count, FK column,
            ' delete marker. If a grid column is added or moved, the cells shift.
            For Each Dr_RP As DataRow In Dt.Rows
                DGV.Rows.Add(GetFormName(Dr_RP("TableName")), Dr_RP("TableName"), Dr_RP("RowCount"), Dr_RP("FKColumnName"), GetEnable_DelteTable(Dr_RP("TableName")))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowPeopleRelation", "SetFormName")
        End Try
    End Sub

    Private Function GetFormName(ByVal TblName As String) As String
        ' Unlisted table names fall through to Case Else, so the grid shows the raw name instead
        ' of an empty label.
        Select Case TblName
            Case "Chk_Id"
                Return "چک"
            Case "CycleVisitRPeople"
                Return "سیکل ویزیت"
            Case "Define_ActivePeople"
                Return "فعال سازی طرف حساب"
            Case "ListOtherCharge"
                Return "سند هزینه"
            Case "ListFactorBackBuy"
                Return "فاکتور برگشت از خرید"
            Case "Mobile_ListFactorSell"
                Return "فاکتور فروش موبایل"
            Case "ListFactorBackSell"
                Return "فاکتور برگشت از فروش"
            Case "Mobile_NoSales"
                Return "عدم فروش موبایل"
            Case "Moein_People"
                Return "معین طرف حساب"
            Case "ListFactorBuy"
                Return "فاکتور خرید"
            Case "Get_Daramad"
                Return "درامد"
            Case "Get_Pay_Amval"
                Return "اموال"
            Case "ListFactorSell"
                Return "فاکتور فروش"
            Case "Sanad_PTP"
                Return "سند طرف حساب به طرف حساب"
            Case "StoreCustomerSync"
                Return "فروشگاه ساز"
            Case "ListEditPMoein"
                Return "اصلاحیه طرف حساب"
            Case "Define_PeopleSignature"
                Return "ثبت نمونه امضای مشتری"
            Case "ListPreFactorBuy"
                Return "پیش فاکتور خرید"
            Case "Define_UserNotRp"
                Return "رابطه کاربر و طرف حساب ممنوعه"
            Case "Get_Pay_Sarmayeh"
                Return "سرمایه"
            Case "ListFactorCharge"
                Return "هزینه"
            Case "Define_VisitorRP"
                Return "رابطه ویزیتور و طرف حساب ممنوعه"
            Case "Define_UserRP"
                Return "رابطه کاربر و طرف حساب"
            Case "tbl_NotificationPaopleR"
                Return "اطلاعیه_سرویس ارسال پیام"
            Case "Define_DirectVisitorRP"
                Return "رابطه ویزیتور و طرف حساب مستقیم"
            Case Else
                Return TblName
        End Select
    End Function

    Private Function GetEnable_DelteTable(ByVal TblName As String) As String
        Dim Result As String
        Try
            ' Only these eight tables get the delete marker, and DGV_CellClick deletes only when
            ' it finds that marker. Every other table shows an empty cell, so its rows cannot be
            ' deleted from this form.
            If TblName = "tbl_NotificationPaopleR" Or TblName = "Define_UserRP" Or TblName = "Define_VisitorRP" Or TblName = "Define_UserNotRp" Or TblName = "Define_ActivePeople" Or TblName = "Mobile_NoSales" Or TblName = "Define_PeopleSignature" Or TblName = "Define_DirectVisitorRP" Then
                Result = "حذف"
            Else
                Result = ""
            End If
        Catch ex As Exception
            Result = ""
        End Try
        Return Result
    End Function

    Private Sub DGV_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the column caption near the right edge, 40 pixels in from the grid width,
            ' which suits a right-to-left layout.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            ' Numbers rows from 1 rather than from RowIndex. For example, the first row (index 0)
            ' is labelled 1.
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        If DGV.RowCount > 0 Then
            ' RowIndex is -1 on a header click, so header clicks never trigger a delete.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = DGV.Columns("Cln_Delete").Index Then
                If DGV.Item("Cln_Delete", DGV.CurrentRow.Index).Value = "حذف" Then
                    Try
                        Dim TableName As String = DGV.CurrentRow.Cells("ClnTableName").Value
                        Dim FK_ColName As String = DGV.CurrentRow.Cells("Cln_FKColumnName").Value
                        ' Opens the connection only when it is closed, so the code works whether
                        ' or not the shared connection is already in use.
                        If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
                        ' Table and column names come from the grid and cannot be passed as
                        ' parameters. Each "]" is doubled so the name stays inside its bracketed
                        ' identifier.
                        Using CmdDel As New SqlCommand("DELETE FROM  [" & TableName.Replace("]", "]]") & "] WHERE [" & FK_ColName.Replace("]", "]]") & "]=@Id", ConectionBank)
                            CmdDel.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = PeopleId
                            CmdDel.ExecuteNonQuery()
                        End Using
                        ' Closes the connection only on success. The Catch block closes it on
                        ' failure, which leaves the row in the grid because RemoveAt is never
                        ' reached.
                        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                        TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "روابط تعریف شده برای طرف حساب", "حذف رابطه", "جدول :" & TableName & " مربوط به بخش:" & DGV.CurrentRow.Cells("ClnFormName").Value, "")
                        ' Removing the row last means a failed delete or trace keeps the row
                        ' visible, so the user can retry.
                        DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
                    Catch ex As Exception
                        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                        GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowPeopleRelation", "DGV_CellClick")
                    End Try
                End If
            End If
        End If
    End Sub
End Class
