' Lists salary charge items whose summed salary amount differs from the matching charge total on
' their voucher, and lets the user correct the checked ones. Loading the form and each update run
' GetConflict, which refills the shared table Dt and binds it to the grid through Dv.
' BtnUpdate_Click passes each checked row to updateKalaotherCharge, then reloads so corrected rows
' drop out. Every database step shares ConectionBank, opening it when needed and closing it
' afterwards.
Imports System.Data.SqlClient
Public Class FrmFixConflict_ChrgeSalaryItem
    Private Sub FrmFixConflict_ChrgeSalaryItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetConflict()
    End Sub
    Dim Dv As DataView
    Dim Dt As New DataTable
    Private Sub GetConflict()
        Try

            ' Groups salary items with SubSystemType 1 by charge, salary list and person, summing
            ' Mon into Mon_salary; the subquery sums KalaOtherCharge.Mon for the group's largest
            ' IdSanadCharge and the same charge. Groups with no charge rows or equal totals are
            ' filtered out, and Conflict is the gap, e.g. 1000 against 900 gives 100. IdMonth
            ' values 1 to 11 get their own names, and any other value gets the last one.
            Dim Qry As String = "select *,(Mon_salary-Mon_KalaOtherCharge) as Conflict from ( SELECT SubSystemId ,cast(sum(SalaryItem.Mon) AS BIGINT) AS Mon_salary ,Define_Charge.nam ,( SELECT sum(mon) FROM KalaOtherCharge WHERE IdSanad = Max(SalaryItem.IdSanadCharge)  and IdCharge=SalaryParameter.SubSystemId ) AS Mon_KalaOtherCharge ,SalaryList.IdSalary ,IdPersonnel ,Max(SalaryItem.IdSanadCharge) as IdSanadCharge ,max(Define_People.Nam)as personel ,max(D_Date) AS D_Date ,max(IdMonth) AS IdMonth ,Month = max(CASE WHEN IdMonth = 1 THEN N'فروردین' WHEN IdMonth = 2 THEN N'اردیبهشت' WHEN IdMonth = 3 THEN N'خرداد' WHEN IdMonth = 4 THEN N'تیر' WHEN IdMonth = 5 THEN N'مرداد' WHEN IdMonth = 6 THEN N'شهریور' WHEN IdMonth = 7 THEN N'مهر' WHEN IdMonth = 8 THEN N'آبان' WHEN IdMonth = 9 THEN N'آذر' WHEN IdMonth = 10 THEN N'دی' WHEN IdMonth = 11 THEN N'بهمن' ELSE N'اسفند' END) FROM SalaryList INNER JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId INNER JOIN Define_Charge ON Define_Charge.ID = SubSystemId INNER JOIN Define_People ON SalaryItem.IdPersonnel = Define_People.ID WHERE  SubSystemType = 1 GROUP BY SubSystemId ,Define_Charge.nam ,SalaryList.IdSalary ,IdPersonnel ) as p where Mon_KalaOtherCharge is not null and  Mon_KalaOtherCharge<>Mon_salary"

            ' Dt is reused on every reload, so clearing it keeps rows from piling up.
            Dt.Clear()

            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            Using Cmd As New SqlCommand(Qry, ConectionBank)
                ' Zero removes the command timeout, so a slow grouping query is not cut off.
                Cmd.CommandTimeout = 0
                Dt.Load(Cmd.ExecuteReader)
                System.Windows.Forms.Application.DoEvents()
            End Using
            If ConectionBank.State = ConnectionState.Closed Then Else ConectionBank.Close()

            ' With column generation off, only the grid's existing columns show the data.
            DGV.AutoGenerateColumns = False
            Dv = Dt.DefaultView
            DGV.DataSource = Dv
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "SodFactor", "GetFactor")
        End Try
    End Sub
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a fixed caption near the right edge and each row's one-based number at that
            ' row's top.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        If DGV.Rows.Count > 0 Then Else MessageBox.Show("ردیفی جهت اصلاح وجود ندارد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        Dim i As Long = 0

        If DGV.RowCount > 0 Then
            For j = 0 To DGV.RowCount - 1
                If DGV("Cln_Select", j).Value Then
                    i += 1

                    ' SubSystemId comes from the bound DataRowView, while the voucher and salary
                    ' amount are read from grid cells.
                    Dim IdCharge As Long = CLng(CType(DGV.Rows(j).DataBoundItem, DataRowView)("SubSystemId"))
                    ' The result is ignored because failures are already logged inside the
                    ' function.
                    If updateKalaotherCharge(DGV("Cln_IdSanadCharge", j).Value, DGV("Cln_Mon_salary", j).Value, IdCharge) Then
                    End If
                End If
            Next

            ' With nothing checked, the grid is left as it is and not reloaded.
            If i = 0 Then
                MessageBox.Show("ردیفی جهت اصلاح انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Corrected rows now have equal totals, so the query's filter leaves them out.
            GetConflict()
            ' CheckedChanged fires only if the box was checked, and that handler then clears every
            ' row's selection.
            ChkAll.Checked = False
        End If
    End Sub
    Private Function updateKalaotherCharge(ByVal Id As Long, ByVal MonCharge As Double, ByVal IdCharge As Long) As Boolean
        Try
            If (ConectionBank.State = ConnectionState.Closed) Then ConectionBank.Open()
            ' Matches on IdSanad and the charge, and moves the difference into one expense row so
            ' the charge's total on the voucher equals the salary amount.
            Using sc As New SqlCommand("update top (1) KalaOtherCharge set Mon=Mon+(@Mon-(select sum(Mon) from KalaOtherCharge where IdSanad=@Id and IdCharge=@IdCharge))   where IdSanad=@Id and IdCharge=@IdCharge", ConectionBank)

                sc.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                sc.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = MonCharge
                sc.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = IdCharge

                ' If this charge's rows on the voucher sum to 900 and @Mon is 1000, the one
                ' updated row gains 100, so the sum becomes 1000.
                sc.ExecuteNonQuery()

            End Using

            If (ConectionBank.State = ConnectionState.Open) Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' The connection is closed on failure too, and False reports that the update did not
            ' happen.
            If (ConectionBank.State = ConnectionState.Open) Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDefine_UserAndBank", "DeleteUser")
            Return False
        End Try
    End Function
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub


    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged

        ' An empty grid is left untouched.
        If DGV.RowCount > 0 Then Else Exit Sub

        For i = 0 To DGV.RowCount - 1
            DGV("Cln_Select", i).Value = ChkAll.Checked
        Next
    End Sub
End Class
