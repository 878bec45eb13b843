Imports System.Data.SqlClient

''' <summary>
''' Payroll management (مدیریت حقوق و دستمزد), shown inside FrmSalaryFlow's panel: the active salary
''' lists (SalaryList, ActiveList = 1) with their totals, and for the current list each personnel's
''' payments (SubSystemType 1), deductions (0) and net pay, summed as SalaryChart sums them. Deleting
''' a list switches it and its items off; a list whose items carry a charge voucher is kept.
''' </summary>
Public Class FrmSalaryManagement
    ''' <summary>
    ''' Turns IdMonth into a month name inside the SQL. Every value other than 1 to 11, including
    ''' NULL, falls to the ELSE branch.
    ''' </summary>
    Private Const StrMonth As String = "CASE WHEN IdMonth = 1 THEN N'فروردین' WHEN IdMonth = 2 THEN N'اردیبهشت' WHEN IdMonth = 3 THEN N'خرداد' WHEN IdMonth = 4 THEN N'تیر' WHEN IdMonth = 5 THEN N'مرداد' WHEN IdMonth = 6 THEN N'شهریور' WHEN IdMonth = 7 THEN N'مهر' WHEN IdMonth = 8 THEN N'آبان' WHEN IdMonth = 9 THEN N'آذر' WHEN IdMonth = 10 THEN N'دی' WHEN IdMonth = 11 THEN N'بهمن' ELSE N'اسفند' END"

    Private Sub FrmSalaryManagement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The grids use only their designed columns. Cln_IdSalary must be bound to IdSalary for
        ' CurrentIdSalary to work.
        DGV.AutoGenerateColumns = False
        DGV2.AutoGenerateColumns = False
        FillDgv()
    End Sub

    Private Sub FillDgv()
        Try
            Dim Dt As New DataTable
            ' The LEFT JOINs keep a list that has no active items. Such a list shows
            ' CountPersonnel 0, and ISNULL turns its empty sums into 0. An item whose parameter
            ' has a SubSystemType other than 0 or 1 counts in CountPersonnel but in neither sum.
            ' For example, a payment of 1000 and a deduction of 200 give PayKhales 800.
            Using Da As New SqlDataAdapter("SELECT * ,PayKhales = (SalaryPay - SalaryDec) FROM ( SELECT SalaryList.IdSalary ,MonthName = MAX(" & StrMonth & ") ,D_Date = MAX(SalaryList.D_Date) ,CountPersonnel = COUNT(DISTINCT SalaryItem.IdPersonnel) " &
                                           ",SalaryPay = ISNULL(SUM(CASE WHEN SubSystemType = 1 THEN SalaryItem.Mon ELSE 0 END),0) ,SalaryDec = ISNULL(SUM(CASE WHEN SubSystemType = 0 THEN SalaryItem.Mon ELSE 0 END),0) " &
                                           "FROM SalaryList LEFT JOIN SalaryItem ON SalaryList.IdSalary = SalaryItem.IdSalary AND SalaryItem.ActiveItem = 1 LEFT JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId " &
                                           "WHERE SalaryList.ActiveList = 1 GROUP BY SalaryList.IdSalary ) AS List ORDER BY IdSalary DESC", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
            ' Refills DGV2 for whichever row is current after rebinding. With no rows,
            ' CurrentIdSalary is 0.
            FillItems()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSalaryManagement", "FillDgv")
        End Try
    End Sub

    Private ReadOnly Property CurrentIdSalary As Long
        Get
            ' 0 means no list is selected. BtnDelete_Click refuses to act on it.
            If DGV.CurrentRow Is Nothing Then Return 0
            Return CLng(DGV.CurrentRow.Cells("Cln_IdSalary").Value)
        End Get
    End Property

    Private Sub FillItems()
        Try
            Dim Dt As New DataTable
            ' The inner joins drop items whose parameter or person is missing. Grouping by ID as
            ' well as Nam keeps two people with the same name on separate rows. These sums have no
            ' ISNULL, but each row has at least one item, so the CASE yields a value.
            Using Da As New SqlDataAdapter("SELECT * ,PayKhales = (SalaryPay - SalaryDec) FROM ( SELECT Define_People.Nam ,SalaryPay = SUM(CASE WHEN SubSystemType = 1 THEN SalaryItem.Mon ELSE 0 END) ,SalaryDec = SUM(CASE WHEN SubSystemType = 0 THEN SalaryItem.Mon ELSE 0 END) " &
                                           "FROM SalaryItem INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryItem.ParametrId INNER JOIN Define_People ON Define_People.ID = SalaryItem.IdPersonnel " &
                                           "WHERE SalaryItem.IdSalary = @IdSalary AND SalaryItem.ActiveItem = 1 GROUP BY Define_People.ID ,Define_People.Nam ) AS List ORDER BY Nam", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdSalary", CurrentIdSalary)
                Da.Fill(Dt)
            End Using
            DGV2.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSalaryManagement", "FillItems")
        End Try
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        ' Skips the query while the grid has not yet been bound.
        If DGV.DataSource IsNot Nothing Then FillItems()
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        FillDgv()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If CurrentIdSalary = 0 Then
            MessageBox.Show("لیستی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("آیا مایل به حذف لیست حقوق شماره " & CurrentIdSalary & " هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The check and both updates run in one batch. It returns 0 and changes nothing if any
            ' active item already has a charge voucher. Otherwise it switches off all the list's
            ' items and the list itself, then returns 1.
            Using Cmd As New SqlCommand("IF EXISTS (SELECT 1 FROM SalaryItem WHERE IdSalary=@IdSalary AND ActiveItem=1 AND IdSanadCharge IS NOT NULL) SELECT 0 ELSE BEGIN " &
                                        "UPDATE SalaryItem SET ActiveItem=0 WHERE IdSalary=@IdSalary UPDATE SalaryList SET ActiveList=0 WHERE IdSalary=@IdSalary SELECT 1 END", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdSalary", CurrentIdSalary)
                ' On 0, the method leaves early, so no trace is written and the grids are not
                ' refreshed.
                If CInt(Cmd.ExecuteScalar) = 0 Then
                    ConectionBank.Close()
                    MessageBox.Show("برای این لیست سند هزینه ثبت شده است، ابتدا سند هزینه آن را حذف کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Logs the deletion with the list number. The selection is still on the deleted list
            ' at this point, because FillDgv only runs afterwards.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "مدیریت حقوق و دستمزد", "حذف", "لیست " & CurrentIdSalary, "")
            ' Reloads the lists. The deleted one is gone, since only ActiveList = 1 lists are
            ' shown.
            FillDgv()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSalaryManagement", "BtnDelete_Click")
        End Try
    End Sub
End Class
