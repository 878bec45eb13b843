Imports System.Data.SqlClient

''' <summary>
''' Follow-up of promised payments (وعده). DELAYTYPE, set by Frm_MainTabs from the menu name before
''' the form is made, picks the list: 1 the credit-sale invoices with a promise (Wanted_Frosh, paid
''' through PayLimitFrosh and AddPayLimitFrosh), 0 the opening-period promises (FirstWantedFrosh,
''' paid through PayFirstWantedFrosh). Only rows with something left to pay are shown; the remains
''' are computed as FrmMultiGetMoneywithoutfactor computes them. Which columns show is the user's
''' choice in FrmDelayFactorSetting (DelayFactorSetting, FrmName 'FrmDelayFactor').
''' </summary>
Public Class FrmDelayFactor
    ''' <summary>
    ''' Dt is replaced on each load and read by the grid, Filter and the row painting; the filter
    ''' and total refer to the Nam, IdFactor and Remain columns that only a loaded table has.
    ''' </summary>
    Dim Dt As New DataTable

    Private Sub FrmDelayFactor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any DELAYTYPE other than 0 gets the credit-sale title, just as BtnShow_Click takes its
        ' Else query for any value other than 0.
        Me.Text = If(DELAYTYPE = 0, "وعده اول دوره", "پیگیری وعده")
        ' Only the designer's columns show. Each one binds to a Dt column by name, so extra query
        ' columns such as IdPaySanad stay in Dt without a grid column.
        DGV.AutoGenerateColumns = False
        SetColumns()
        ' Loads the list once on opening; passing Nothing is harmless because BtnShow_Click uses
        ' neither sender nor e.
        BtnShow_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shows or hides the columns as stored for this user; a column with no row stays shown.
    ''' </summary>
    Private Sub SetColumns()
        Try
            Dim DtS As New DataTable
            Using Da As New SqlDataAdapter("SELECT ObjName ,ObjValue FROM DelayFactorSetting WHERE FrmName=N'FrmDelayFactor' AND ObjType=N'DataGridColumn' AND IdUser=@IdUser", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(DtS)
            End Using
            For Each R As DataRow In DtS.Rows
                ' The stored name drops its first three characters and takes the grid's "Cln_"
                ' prefix, so "abcNam" becomes "Cln_Nam". A name shorter than three characters
                ' throws here, and the Catch then leaves the remaining rows unapplied.
                Dim ColName As String = "Cln_" & CStr(R("ObjName")).Substring(3)
                ' Stored names with no matching grid column are skipped; ObjValue decides
                ' visibility through CBool.
                If DGV.Columns.Contains(ColName) Then DGV.Columns(ColName).Visible = CBool(R("ObjValue"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayFactor", "SetColumns")
        End Try
    End Sub

    ''' <summary>
    ''' Days from today to the promised date: negative once the promise has passed. Dates are
    ''' yyyy/mm/dd in the program's calendar; an empty date gives 0.
    ''' </summary>
    Public Shared Function DaysRemain(ByVal EndDate As String, ByVal Today As String) As Long
        ' A row with no promised date gets 0, the same as a promise falling due today, so it never
        ' counts as passed.
        If String.IsNullOrEmpty(EndDate) OrElse String.IsNullOrEmpty(Today) Then Return 0
        Return SUBDAY(EndDate, Today)
    End Function

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Try
            Dim Sql As String
            ' Both queries return the same column names, so the outer query, TimeRemain and the
            ' grid work unchanged for either type. For opening-period promises, MonFactor is the
            ' stored Remain, and the invoice-only fields are blank or 0.
            If DELAYTYPE = 0 Then
                Sql = "SELECT * FROM ( SELECT FirstWantedFrosh.IdFactor ,Define_People.Nam ,Tell1=ISNULL(Define_People.Tell1,'') ,Tell2=ISNULL(Define_People.Tell2,'') ,D_date=ISNULL(FirstWantedFrosh.D_date,'') ,ExitFactorDate='' ,EndDate=ISNULL(FirstWantedFrosh.EndDate,'') " &
                      ",PayDate=ISNULL((SELECT MAX(Get_Pay_Sanad.D_date) FROM PayFirstWantedFrosh INNER JOIN Get_Pay_Sanad ON Get_Pay_Sanad.id=PayFirstWantedFrosh.IdSanad WHERE PayFirstWantedFrosh.IdFactor=FirstWantedFrosh.IdFactor),'') " &
                      ",KindFrosh=N'نسیه' ,Rate=0 ,NumDay=0 ,MonFactor=FirstWantedFrosh.Remain ,Pay=ISNULL((SELECT SUM(pay + Discount) FROM PayFirstWantedFrosh WHERE PayFirstWantedFrosh.IdFactor=FirstWantedFrosh.IdFactor),0) " &
                      ",IdPaySanad=(SELECT MAX(IdSanad) FROM PayFirstWantedFrosh WHERE PayFirstWantedFrosh.IdFactor=FirstWantedFrosh.IdFactor) ,Disc=N'' ,GroupName=ISNULL(Define_Group_P.Nam,'') ,VisitorNam='' ,ReciveNam='' ,DriverNam='' " &
                      "FROM FirstWantedFrosh INNER JOIN Define_People ON Define_People.ID=FirstWantedFrosh.IdName LEFT JOIN Define_Group_P ON Define_People.IdGroup=Define_Group_P.id ) AS L"
            Else
                ' MonFactor is the item total net of DarsadMon, plus MonAdd, minus MonDec, plus
                ' added value, less KalaKasriFactor and active sale returns. Pay is promise
                ' payments with their discounts, plus extra payments, plus what was settled on the
                ' invoice itself. If any of the four invoice fields is NULL, that whole term
                ' counts as 0. For example, items of 1,000,000 with 100,000 off and MonAdd 50,000
                ' give 950,000; cash 200,000 plus a promise payment of 300,000 give 500,000,
                ' leaving 450,000.
                Sql = "SELECT * FROM ( SELECT ListFactorSell.IdFactor ,Define_People.Nam ,Tell1=ISNULL(Define_People.Tell1,'') ,Tell2=ISNULL(Define_People.Tell2,'') ,ListFactorSell.D_date " &
                      ",ExitFactorDate=ISNULL((SELECT TOP 1 ExitFactor.D_date FROM ExitFactor INNER JOIN ListExitFactor ON ListExitFactor.idlist=ExitFactor.id WHERE ListExitFactor.IdFactor=ListFactorSell.IdFactor),'') ,EndDate=ISNULL(Wanted_Frosh.EndDate,'') " &
                      ",PayDate=ISNULL((SELECT MAX(Get_Pay_Sanad.D_date) FROM PayLimitFrosh INNER JOIN Get_Pay_Sanad ON Get_Pay_Sanad.id=PayLimitFrosh.IdSanad WHERE PayLimitFrosh.IdFactor=ListFactorSell.IdFactor),'') " &
                      ",KindFrosh=CASE ListFactorSell.KindFrosh WHEN 0 THEN N'نقد' WHEN 1 THEN N'چک' WHEN 2 THEN N'نسیه' WHEN 3 THEN N'ترکیبی' ELSE N'' END ,Rate=ISNULL(Wanted_Frosh.Rate,0) ,NumDay=ISNULL(Wanted_Frosh.NumDay,0) " &
                      ",MonFactor=( SELECT ( ( SELECT ISNULL(SUM(Mon) - SUM(DarsadMon), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor ) + ListFactorSell.MonAdd - ListFactorSell.MonDec + isnull(ListFactorSell.MonAddedValue, 0) ) ) " &
                      "- ( SELECT ISNULL(SUM(Mon) - SUM(DarsadMon), 0) FROM KalaKasriFactor WHERE KalaKasriFactor.IdFactor = ListFactorSell.IdFactor ) " &
                      "- ( SELECT ISNULL(SUM(KalaFactorBackSell.Mon) - SUM(KalaFactorBackSell.DarsadMon) - SUM(ListFactorBackSell.Discount) - SUM(ListFactorBackSell.MonDec) + SUM(ListFactorBackSell.MonAdd), 0) FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ListFactorBackSell.Activ = 1 AND IdFacSell = ListFactorSell.IdFactor ) " &
                      ",Pay=( SELECT ISNULL(SUM(pay + Discount), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) + ( SELECT ISNULL(SUM(pay), 0) FROM AddPayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) + ISNULL(ListFactorSell.Discount + ListFactorSell.Cash + ListFactorSell.MonHavaleh + ListFactorSell.MonPayChk, 0) " &
                      ",IdPaySanad=(SELECT MAX(IdSanad) FROM PayLimitFrosh WHERE PayLimitFrosh.IdFactor=ListFactorSell.IdFactor) ,Disc=ISNULL(ListFactorSell.Disc,'') ,GroupName=ISNULL(Define_Group_P.Nam,'') ,VisitorNam=ISNULL(Define_Visitor.Nam,'') " &
                      ",ReciveNam=ISNULL((SELECT TOP 1 Define_Reciver.Nam FROM ExitFactor INNER JOIN ListExitFactor ON ListExitFactor.idlist=ExitFactor.id INNER JOIN Define_Reciver ON Define_Reciver.Id=ExitFactor.IdRecive WHERE ListExitFactor.IdFactor=ListFactorSell.IdFactor),'') " &
                      ",DriverNam=ISNULL((SELECT TOP 1 Define_Driver.Nam FROM ExitFactor INNER JOIN ListExitFactor ON ListExitFactor.idlist=ExitFactor.id INNER JOIN Define_Driver ON Define_Driver.Id=ExitFactor.IdDriver WHERE ListExitFactor.IdFactor=ListFactorSell.IdFactor),'') " &
                      "FROM Wanted_Frosh INNER JOIN ListFactorSell ON Wanted_Frosh.IdFactor = ListFactorSell.IdFactor INNER JOIN Define_People ON Define_People.ID=ListFactorSell.IdName " &
                      "LEFT JOIN Define_Group_P ON Define_People.IdGroup=Define_Group_P.id LEFT JOIN Define_Visitor ON Define_Visitor.Id=ListFactorSell.IdVisitor WHERE ListFactorSell.Activ=1 ) AS L"
            End If
            Dt = New DataTable
            ' Remain is worked out once in SQL and fully paid rows are dropped there. Ordering by
            ' the yyyy/mm/dd text matches date order, and blank dates come first.
            Using Da As New SqlDataAdapter("SELECT * ,Remain=MonFactor-Pay FROM (" & Sql & ") AS R WHERE MonFactor-Pay>0 ORDER BY EndDate ,IdFactor", DataSource)
                Da.Fill(Dt)
            End Using
            ' TimeRemain is filled row by row in code because it depends on the program's own day
            ' arithmetic in SUBDAY.
            Dt.Columns.Add("TimeRemain", GetType(Long))
            ' The same date serves as today for every row, so all rows are measured against one
            ' moment.
            Dim Today As String = GetDate(0)
            For Each R As DataRow In Dt.Rows
                R("TimeRemain") = DaysRemain(CStr(R("EndDate")), Today)
            Next
            ' With "passed only" ticked, a row stays only when its TimeRemain is negative. Select
            ' returns an array, so deleting inside the loop is allowed.
            If ChkPassed.Checked Then
                For Each R As DataRow In Dt.Select("TimeRemain >= 0 OR EndDate = ''")
                    R.Delete()
                Next
                ' AcceptChanges removes the deleted rows from the table, so neither the view, the
                ' count nor the sum sees them.
                Dt.AcceptChanges()
            End If
            DGV.DataSource = Dt
            ' Reapplies the current search text to the new table and recomputes the totals.
            Filter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayFactor", "BtnShow_Click")
        End Try
    End Sub

    Private Sub Filter()
        ' Doubling quotes and bracketing [, % and * makes the typed text match literally in the
        ' LIKE. Names match anywhere, but invoice numbers match only by prefix, so "12" finds 12,
        ' 120 and 1234.
        Dt.DefaultView.RowFilter = If(TxtSearch.Text.Trim = "", "", "Nam Like '%" & TxtSearch.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%' Or Convert(IdFactor,'System.String') Like '" & TxtSearch.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'")
        Dim Sum As Decimal = 0
        ' Only rows passing the search are summed, so the total follows the filter.
        For Each V As DataRowView In Dt.DefaultView
            Sum += CDec(V("Remain"))
        Next
        LSum.Text = "تعداد : " & Dt.DefaultView.Count & "    جمع مانده : " & Format(Sum, "###,##0")
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Try
            Filter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayFactor", "TxtSearch_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Promises already passed are shown in red.
    ''' </summary>
    Private Sub DGV_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV.RowPrePaint
        Try
            Dim V = DGV.Rows(e.RowIndex).Cells("Cln_TimeRemain").Value
            ' An empty or DBNull value paints the row black. Any error, such as a missing cell, is
            ' ignored so that painting goes on.
            DGV.Rows(e.RowIndex).DefaultCellStyle.ForeColor = If(V IsNot Nothing AndAlso V IsNot DBNull.Value AndAlso CLng(V) < 0, Color.Red, Color.Black)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnSetting_Click(sender As Object, e As EventArgs) Handles BtnSetting.Click
        Using Frm As New FrmDelayFactorSetting
            Frm.ShowDialog()
        End Using
        ' Every column is shown again first because SetColumns only changes columns that have a
        ' stored row. Without this reset, a column hidden earlier and no longer stored would stay
        ' hidden.
        For Each C As DataGridViewColumn In DGV.Columns
            C.Visible = True
        Next
        ' Settings are reread after the dialog closes, so changes saved there apply at once
        ' without reloading the data.
        SetColumns()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
