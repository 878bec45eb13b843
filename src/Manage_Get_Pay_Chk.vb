Imports System.Data.SqlClient

''' <summary>
''' Cheque manager: received (Current_Kind 0) or issued (Current_Kind 1) active cheques from
''' Chk_Get_Pay, read as FrmShowTodayChk reads them, with the days left to each due date. The
''' columns shown follow the user's FrmManageChkSetting choices (ManageChkSetting rows
''' "Chk" + column name). FrmChequeTimeline shows the history of the selected cheque.
''' </summary>
Public Class Manage_Get_Pay_Chk

    ''' <summary>
    ''' Set by FillDgv and read by Search, which applies the text filter and the totals to it. It
    ''' stays Nothing until the first successful fill, and Search does nothing until then.
    ''' </summary>
    Private Dv As DataView

    ''' <summary>The grid column that a FrmManageChkSetting check box (ObjName) shows or hides.</summary>
    Public Shared Function ColumnOfSetting(ByVal ObjName As String) As String
        ' The prefix test ignores case, so "chkBank" and "ChkBank" both give "Bank". A null name,
        ' or one without the prefix, gives "", which ApplySetting skips.
        If String.IsNullOrEmpty(ObjName) OrElse Not ObjName.StartsWith("Chk", StringComparison.OrdinalIgnoreCase) Then Return ""
        Return ObjName.Substring(3)
    End Function

    Private Sub Manage_Get_Pay_Chk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both range ends start at today's date, and they narrow the query only when ChkTime is
        ' checked.
        FarsiDate1.ThisText = GetDate(0)
        FarsiDate2.ThisText = GetDate(0)
        FillDgv()
    End Sub

    Private Sub ChkTime_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTime.CheckedChanged
        FarsiDate1.Enabled = ChkTime.Checked
        FarsiDate2.Enabled = ChkTime.Checked
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for RdoGet both when it is checked and when it is cleared, so switching
    ''' the kind either way refills the grid. Before the form is visible, Load does the first fill
    ''' itself.
    ''' </summary>
    Private Sub Rdo_CheckedChanged(sender As Object, e As EventArgs) Handles RdoGet.CheckedChanged
        If Me.Visible Then FillDgv()
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillDgv()
    End Sub

    Private Sub FillDgv()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id,GetDate,PayDate,day=0,MoneyChk,Rstate=Current_State,NumChk" &
                                           ",Bank=CASE WHEN Current_Kind=0 THEN N_Bank ELSE (SELECT TOP 1 Define_Bank.n_bank FROM Define_Bank INNER JOIN Chk_Id ON Chk_Id.IdBank = Define_Bank.Id WHERE Chk_Id.Id = Chk_Get_Pay.ID) END" &
                                           ",Shobeh,SayadiNumber,idnam=(SELECT TOP 1 Current_IdPeople FROM Chk_Id WHERE Chk_Id.Id = Chk_Get_Pay.ID)" &
                                           ",People=(SELECT TOP 1 Nam FROM Define_People INNER JOIN Chk_Id ON Chk_Id.Current_IdPeople = Define_People.ID WHERE Chk_Id.Id = Chk_Get_Pay.ID)" &
                                           ",PrimitivePeopleName=isnull((SELECT CASE WHEN idpeople <> Current_IdPeople THEN (SELECT TOP 1 nam FROM define_people WHERE id = Chk_Id.idpeople) ELSE (SELECT TOP 1 nam FROM define_bank WHERE Id = Chk_Id.IdBank) END FROM Chk_Id WHERE id = Chk_Get_Pay.ID), '')" &
                                           ",Disc,NameType=CASE WHEN Current_Kind=0 THEN N'دریافتی' ELSE N'پرداختی' END,Current_Number_Type" &
                                           " FROM Chk_Get_Pay WHERE Activ=1 AND Current_Kind=@Kind", DataSource)
                ' Each condition below is appended to the command text before Fill runs, and ORDER
                ' BY comes last, since a condition after it would not be valid SQL.
                Da.SelectCommand.Parameters.AddWithValue("@Kind", If(RdoGet.Checked, 0, 1))
                If ChkTime.Checked Then
                    Da.SelectCommand.CommandText &= " AND PayDate BETWEEN @D1 AND @D2"
                    Da.SelectCommand.Parameters.AddWithValue("@D1", FarsiDate1.ThisText)
                    Da.SelectCommand.Parameters.AddWithValue("@D2", FarsiDate2.ThisText)
                End If
                ' The single-cheque view replaces only the state condition. The kind and, when
                ' ChkTime is checked, the due-date range still apply, so a cheque outside them
                ' leaves the grid empty.
                If ShowSpecialSanad Then
                    Da.SelectCommand.CommandText &= " AND Id=@Id"
                    Da.SelectCommand.Parameters.AddWithValue("@Id", CLng(Val(TxtSanad.Text)))
                Else
                    Da.SelectCommand.CommandText &= " AND Current_State=@State"
                    ' When none of Rdo1 to Rdo4 is checked, the state is 0, which is the Rdo0
                    ' case.
                    Da.SelectCommand.Parameters.AddWithValue("@State", If(Rdo1.Checked, 1, If(Rdo2.Checked, 2, If(Rdo3.Checked, 3, If(Rdo4.Checked, 4, 0)))))
                End If
                Da.SelectCommand.CommandText &= " ORDER BY PayDate"
                Da.Fill(Dt)
            End Using
            Dim Today As String = GetDate(0)
            ' The query returns 0 in day for every row, so the column is made writable and the
            ' loop can store each row's SUBDAY value from its PayDate and today's date.
            Dt.Columns("day").ReadOnly = False
            For Each R As DataRow In Dt.Rows
                R("day") = SUBDAY(R("PayDate").ToString, Today)
            Next
            Dv = Dt.DefaultView
            DGV.DataSource = Dv
            Dim Heads() As String = {"شماره", "تاریخ دریافت", "تاریخ سررسید", "روز مانده", "مبلغ", "وضعیت", "شماره چک", "بانک", "شعبه", "شماره صیادی", "کد طرف حساب", "طرف حساب", "طرف حساب اولیه", "شرح", "نوع", "شماره سند"}
            ' Headers are assigned by position in the query's column order. Math.Min keeps the
            ' loop in range when the grid and the array differ in length.
            For i As Integer = 0 To Math.Min(Heads.Length, DGV.Columns.Count) - 1
                DGV.Columns(i).HeaderText = Heads(i)
            Next
            DGV.Columns("MoneyChk").DefaultCellStyle.Format = "N0"
            ' ApplySetting runs after each rebind so the user's hidden columns stay hidden. Search
            ' then reapplies the typed filter and recomputes the count and the total.
            ApplySetting()
            Search()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Manage_Get_Pay_Chk", "FillDgv")
        End Try
    End Sub

    ''' <summary>Hides the columns the user turned off in FrmManageChkSetting.</summary>
    Private Sub ApplySetting()
        Try
            Creat_Table_ManageChkSetting()
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("Select ObjName,ObjValue From ManageChkSetting Where IdUser=@IdUser And FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn'", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(Dt)
            End Using
            ' Only rows whose column exists in the grid are applied. ObjValue must equal "True"
            ' exactly for a column to show, any other text hides it, and columns with no row keep
            ' their current visibility.
            For Each R As DataRow In Dt.Rows
                Dim Col As String = ColumnOfSetting(R("ObjName").ToString)
                If Col <> "" AndAlso DGV.Columns.Contains(Col) Then DGV.Columns(Col).Visible = (R("ObjValue").ToString = "True")
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Manage_Get_Pay_Chk", "ApplySetting")
        End Try
    End Sub

    Private Sub Search()
        If Dv Is Nothing Then Exit Sub
        ' Single quotes are doubled so the typed text stays inside the filter's string literals.
        ' NumChk is converted to text so LIKE can match part of the number.
        Dim S As String = TxtSearch.Text.Trim.Replace("'", "''")
        Dv.RowFilter = If(S = "", "", "People LIKE '%" & S & "%' OR Convert(NumChk, 'System.String') LIKE '%" & S & "%'")
        ' The count and the total cover only the rows the filter leaves: two matching cheques of
        ' 1,000,000 and 500,000 show a count of 2 and a total of 1,500,000.
        Dim Sum As Double = 0
        For Each R As DataRowView In Dv
            Sum += Val(R("MoneyChk").ToString)
        Next
        LSum.Text = "تعداد : " & Dv.Count & "   جمع مبلغ : " & FormatNumber(Sum, 0)
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Search()
    End Sub

    Private Sub BtnSetting_Click(sender As Object, e As EventArgs) Handles BtnSetting.Click
        Using F As New FrmManageChkSetting
            F.ShowDialog()
        End Using
        ' Settings are reapplied after the dialog closes, whether or not the user changed
        ' anything.
        ApplySetting()
    End Sub

    Private Sub BtnTimeline_Click(sender As Object, e As EventArgs) Handles BtnTimeline.Click, DGV.DoubleClick
        ' This also runs on a grid double-click, and with no current row there is no cheque to
        ' open.
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Using F As New FrmChequeTimeline
            F.ChkId = CInt(DGV.CurrentRow.Cells("Id").Value)
            F.ShowDialog()
        End Using
    End Sub

    Private Sub Manage_Get_Pay_Chk_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            FillDgv()
        End If
    End Sub
End Class
