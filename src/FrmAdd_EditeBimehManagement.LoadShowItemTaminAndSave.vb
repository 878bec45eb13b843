' Manages one insurance list in a form, either opening an existing list (edit mode) or starting a
' new one, then checking the user's input before saving it. On load, the workshop combo is bound
' first. In edit mode the list's items are then read into the grid, the month and year boxes are
' set from the date, and the insurance rate is looked up for the selected workshop. On save,
' header fields are checked first, then each grid row in order, and only then is InsertBimeh
' called. The Edit flag, the shared ConectionBank connection and ds_User/dta_User are shared with
' code elsewhere in the class.
Imports System.Data.SqlClient

Partial Public Class FrmAdd_EditeBimehManagement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The company list is loaded first so CmbCompany has a data source before an index is chosen
    ''' or its SelectedValue is read for the rate. Any exception here is reported, ends loading and
    ''' leaves the remaining steps undone.
    ''' </summary>
    Private Sub FrmAdd_EditeBimehManagement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetCompanyList()
            ' Temp_listnumber keeps the list number as it stood when the form opened, before the
            ' user can change TxtListNumber.
            If Edit = True Then
                ShowItemTamin()
                Temp_listnumber = TxtListNumber.Text.Trim
            Else
                ' If the company list came back empty, SelectedIndex = 0 throws
                ' ArgumentOutOfRangeException, which the Catch reports.
                CmbCompany.SelectedIndex = 0
                TxtDate.ThisText = GetDate(0)
            End If
            ' Runs in both modes, so the month combo and year box follow whatever date TxtDate
            ' holds at this point.
            GetMonth(TxtDate.ThisText)
            ' SelectedValue is the Id column, because GetCompanyList set it as ValueMember.
            TxtRateBimeh.Text = GetRateBimeh(CmbCompany.SelectedValue)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditeBimehManagement", "FrmAdd_EditeBimehManagement_Load")
        End Try
    End Sub


    ''' <summary>
    ''' Reads every item of the list whose id is in TxtIdList and appends one grid row per item,
    ''' copying personnel fields, dates and amounts into named columns, then calls CalculateMoney.
    ''' If the list has no items, or any step throws, the form is closed.
    ''' </summary>
    Private Sub ShowItemTamin()
        Try
            Dim reader As SqlDataReader = Nothing
            ' ConectionBank is a shared connection, so it is opened only when not already open and
            ' is closed on every exit path below.
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' CLng runs before the query, so a non-numeric TxtIdList throws and ends in the Catch.
            ' Because of the INNER JOINs, items whose personnel or people row is missing are not
            ' returned. isnull turns NULL dates into empty strings.
            Using cmd As New SqlCommand("SELECT List_Tamin.id AS Idlist ,Item_Tamin.id AS IdItem ,Define_People.Nam as PersonnelName ,Item_Tamin.PersonnelId ,Define_PersonnelTamin.id AS PersonnelTaminId,Define_PersonnelTamin.CodeBimeh ,Define_PersonnelTamin.FirstName ,Define_PersonnelTamin.lastName ,Define_PersonnelTamin.NameJob  ,isnull(StartDate,'') as StartDate ,isnull(EndDate,'') as EndDate,Item_Tamin.Total_Day ,Item_Tamin.salaryDay ,Item_Tamin.salaryMonth ,Item_Tamin.BenefitMonth,Item_Tamin.BenefitNotIncluded ,Item_Tamin.Total_Mon ,Item_Tamin.DarsadPersonnel ,Item_Tamin.personnelBimeh ,Item_Tamin.DarsadOwner ,Item_Tamin.OwnerBimeh ,Item_Tamin.DarsadInaction ,Item_Tamin.InactionBimeh ,Item_Tamin.Total_Bimeh FROM List_Tamin INNER JOIN Item_Tamin ON Item_Tamin.Idlist = List_Tamin.id INNER JOIN Define_PersonnelTamin ON Item_Tamin.PersonnelTaminId = Define_PersonnelTamin.id INNER JOIN Define_People ON Define_People.id = Define_PersonnelTamin.PersonnelId WHERE Item_Tamin.Idlist =" & CLng(TxtIdList.Text.Trim), ConectionBank)
                reader = cmd.ExecuteReader()
                ' Me.Close does not leave this method, so execution still reaches the close check
                ' after the Using block and the CalculateMoney call on an empty grid.
                If reader.HasRows = False Then
                    If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
                    Me.Close()
                Else
                    ' With the new-row placeholder off, Rows.Add appends the real last row, so
                    ' RowCount - 1 is the row just added. It is turned back on afterwards, and
                    ' that is why the save checks treat the final row as the placeholder.
                    DGV.AllowUserToAddRows = False
                    While reader.Read()
                        DGV.Rows.Add()
                        ' Each column name here must exist in the grid; a missing one throws and
                        ' sends the load into the Catch, which closes the form.
                        DGV("Cln_Id", DGV.RowCount - 1).Value = reader("IdItem")
                        DGV("Cln_PersonnelName", DGV.RowCount - 1).Value = reader("PersonnelName")
                        DGV("Cln_FirstName", DGV.RowCount - 1).Value = reader("FirstName")
                        DGV("Cln_LastName", DGV.RowCount - 1).Value = reader("LastName")
                        DGV("Cln_CodeBimeh", DGV.RowCount - 1).Value = reader("CodeBimeh")
                        DGV("Cln_NameJob", DGV.RowCount - 1).Value = reader("NameJob")
                        DGV("Cln_PersonnelTaminId", DGV.RowCount - 1).Value = reader("PersonnelTaminId")
                        DGV("Cln_PersonnelId", DGV.RowCount - 1).Value = reader("PersonnelId")
                        DGV("Cln_StartDate", DGV.RowCount - 1).Value = reader("StartDate")
                        DGV("Cln_EndDate", DGV.RowCount - 1).Value = reader("EndDate")
                        DGV("Cln_Total_Day", DGV.RowCount - 1).Value = reader("Total_Day")
                        DGV("Cln_salaryDay", DGV.RowCount - 1).Value = reader("salaryDay")
                        DGV("Cln_salaryMonth", DGV.RowCount - 1).Value = reader("salaryMonth")
                        DGV("Cln_BenefitMonth", DGV.RowCount - 1).Value = reader("BenefitMonth")
                        DGV("Cln_BenefitNotIncluded", DGV.RowCount - 1).Value = reader("BenefitNotIncluded")
                        DGV("Cln_Total_Mon", DGV.RowCount - 1).Value = reader("Total_Mon")
                        DGV("Cln_DarsadP", DGV.RowCount - 1).Value = reader("DarsadPersonnel")
                        DGV("Cln_DarsadO", DGV.RowCount - 1).Value = reader("DarsadOwner")
                        DGV("Cln_DarsadIn", DGV.RowCount - 1).Value = reader("DarsadInaction")
                        DGV("Cln_personnelBimeh", DGV.RowCount - 1).Value = reader("personnelBimeh")
                        DGV("Cln_OwnerBimeh", DGV.RowCount - 1).Value = reader("OwnerBimeh")
                        DGV("Cln_InactionBimeh", DGV.RowCount - 1).Value = reader("InactionBimeh")
                        DGV("Cln_MonBimeh", DGV.RowCount - 1).Value = reader("Total_Bimeh")
                    End While
                    DGV.AllowUserToAddRows = True
                End If
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            ' Called only once the grid is filled and the connection has been closed.
            CalculateMoney()
        Catch ex As Exception
            ' The connection is closed before reporting, so a failed read does not leave the
            ' shared connection open for other code.
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditeBimehManagement", "ShowItemTamin")
            ' Closing on error means a partly filled grid is never left open for editing.
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Expects the date text in yyyy/MM/dd layout: the month is at positions 5–6 and the two-digit
    ''' year at positions 2–3. Shorter text makes Substring throw.
    ''' </summary>
    Private Sub GetMonth(ToDay As String)
        Dim ValStr As String
        ValStr = ToDay.Substring(5, 2)
        ' The string-to-number conversion is implicit, so a month part of "07" becomes 7 and
        ' selects index 6. Non-numeric text throws.
        CmboListMon.SelectedIndex = ValStr - 1
        ' Takes the last two digits of the year, which the save check later compares against the
        ' same slice of TxtDate.
        Txtyear.Text = ToDay.Substring(2, 2)
    End Sub


    Private Sub GetCompanyList()
        Try
            ' Clearing the old rows and disposing the previous adapter stops repeated calls from
            ' piling up duplicate companies.
            ds_User.Clear()
            If dta_User IsNot Nothing Then
                dta_User.Dispose()
            End If
            ' In SQL Server, + on strings yields NULL when NameCompany or CodeTamin is NULL under
            ' default settings, so such a workshop would show with an empty name.
            dta_User = New SqlDataAdapter("select Id,(NameCompany + N'  - کد کارگاه  ' + CodeTamin) as Nam from Define_CompanyTamin", DataSource)
            dta_User.Fill(ds_User)
            CmbCompany.DataSource = ds_User
            CmbCompany.DisplayMember = "Nam"
            CmbCompany.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditeBimehManagement", "GetCompanyList")
            ' On failure the combo stays unbound. The Load handler then goes on, and its
            ' SelectedIndex or SelectedValue use can fail in turn.
            Return
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order. The first one that fails shows its message, focuses the
    ''' control and returns. The form closes only when InsertBimeh returns True.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If CmbCompany.Text = "" Then
                MessageBox.Show("لطفا کارگاه مورد نظر را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CmbCompany.Focus()
                Return
            End If
            If TxtListNumber.Text = "" Then
                MessageBox.Show("لطفا شماره لیست را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtListNumber.Focus()
                Return
            End If
            If Edit = False Then
                ' CType to Long throws on non-numeric list numbers; the Catch below reports it.
                If AreYouAddListNumber(CType(TxtListNumber.Text.Trim, Long)) = False Then
                    MessageBox.Show(" شماره لیست  مورد نظر تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
            End If
            If Edit = True Then
                ' In edit mode a different duplicate check is used.
                If AreYouEditListNumber(CType(TxtListNumber.Text.Trim, Long)) = False Then
                    MessageBox.Show(" شماره لیست  مورد نظر تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
            End If
            If Txtyear.Text = "" Then
                MessageBox.Show("لطفادو عدد آخر سال را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Txtyear.Focus()
                Return
            End If
            ' For a date part of "1402", Substring(2, 2) gives "02", so Txtyear must contain
            ' exactly "02" after trimming.
            If Txtyear.Text.Trim <> TxtDate.ThisText.ToString.Substring(2, 2) Then
                MessageBox.Show("تاریخ و سال  با هم همخوانی ندارند", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Txtyear.Focus()
                Return
            End If
            ' The comparison is numeric through implicit conversion: index 6 plus 1 gives 7, which
            ' equals the month text "07".
            If CmboListMon.SelectedIndex + 1 <> TxtDate.ThisText.ToString.Substring(5, 2) Then
                MessageBox.Show("تاریخ و ماه  با هم همخوانی ندارند", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CmboListMon.Focus()
                Return
            End If
            ' Commits the cell still being edited, so its typed value is what the row checks below
            ' read.
            DGV.EndEdit()
            DGV.RefreshEdit()
            ' RowCount includes the new-row placeholder, so a count of 1 means no real rows. For
            ' the same reason, the loops below stop at RowCount - 2.
            If DGV.RowCount <= 1 Then
                MessageBox.Show("ردیفی برای ذخیره سازی وجود ندارد  لطفا پرسنل مربوطه را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DGV.Focus()
                Return
            End If
            If String.IsNullOrEmpty(TxtTotal_Mon.Text.Trim) Then
                MessageBox.Show("جمع مبلغ کل حقوق صفر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            ' Only reached after the empty-text check, so CDbl sees non-blank text. Non-numeric
            ' text still throws into the Catch.
            If CDbl(TxtTotal_Mon.Text) <= 0 Then
                MessageBox.Show("جمع مبلغ کل حقوق صفر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If String.IsNullOrEmpty(TxtMonBimeh.Text.Trim) Then
                MessageBox.Show("جمع مبلغ کل بیمه صفر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If CDbl(TxtMonBimeh.Text) <= 0 Then
                MessageBox.Show("جمع مبلغ کل بیمه صفر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            ' Rows are checked top to bottom. Within a row the order is: name, duplicate
            ' personnel, days, daily wage, monthly wage, total pay, total insurance. Only the
            ' first failure is reported.
            For i As Integer = 0 To DGV.RowCount - 2
                If String.IsNullOrEmpty(DGV("Cln_PersonnelName", i).Value) Or String.IsNullOrEmpty(DGV("Cln_PersonnelName", i).Value) Then
                    MessageBox.Show("نام پرسنل در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_PersonnelName", i).Selected = True
                    Return
                End If
                For SecoundRow As Integer = 0 To DGV.RowCount - 2
                    ' Each row is compared against every other row by Cln_PersonnelId. For
                    ' example, if rows 1 and 3 share an id, checking i = 0 reaches SecoundRow = 2
                    ' and reports rows 1 and 3, highlighting row 3's name cell.
                    If (Not i = SecoundRow) And DGV("Cln_PersonnelId", i).Value = DGV("Cln_PersonnelId", SecoundRow).Value Then
                        MessageBox.Show(" پرسنل ردیف شماره{ " & (i + 1) & " } در ردیف شماره{ " & (SecoundRow + 1) & " } تکرار شده است" & vbCrLf, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        DGV.Focus()
                        DGV("Cln_PersonnelName", SecoundRow).Selected = True
                        Return
                    End If
                Next
                ' Each numeric column is checked twice: first for empty, then for a value that
                ' must be positive. For example, a day count of 0 passes the first check and fails
                ' the second.
                If String.IsNullOrEmpty(DGV("Cln_Total_Day", i).Value) Then
                    MessageBox.Show("تعداد روز کارکرد در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_Total_Day", i).Selected = True
                    Return
                End If
                If DGV("Cln_Total_Day", i).Value <= 0 Then
                    MessageBox.Show("تعداد روز کارکرد در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_Total_Day", i).Selected = True
                    Return
                End If
                If String.IsNullOrEmpty(DGV("Cln_salaryDay", i).Value) Then
                    MessageBox.Show("دستمزد روزانه در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_salaryDay", i).Selected = True
                    Return
                End If
                If DGV("Cln_salaryDay", i).Value <= 0 Then
                    MessageBox.Show("دستمزد روزانه در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_salaryDay", i).Selected = True
                    Return
                End If
                If String.IsNullOrEmpty(DGV("Cln_salaryMonth", i).Value) Then
                    MessageBox.Show("دستمزد ماهانه در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_salaryMonth", i).Selected = True
                    Return
                End If
                If DGV("Cln_salaryMonth", i).Value <= 0 Then
                    MessageBox.Show("دستمزد ماهانه در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_salaryMonth", i).Selected = True
                    Return
                End If
                If String.IsNullOrEmpty(DGV("Cln_Total_Mon", i).Value) Then
                    MessageBox.Show("جمع کل حقوق  در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_Total_Mon", i).Selected = True
                    Return
                End If
                If DGV("Cln_Total_Mon", i).Value <= 0 Then
                    MessageBox.Show(" جمع کل حقوق در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_Total_Mon", i).Selected = True
                    Return
                End If
                If String.IsNullOrEmpty(DGV("Cln_MonBimeh", i).Value) Then
                    MessageBox.Show("جمع کل بیمه  در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_MonBimeh", i).Selected = True
                    Return
                End If
                If DGV("Cln_MonBimeh", i).Value <= 0 Then
                    MessageBox.Show(" جمع کل بیمه در ردیف شماره {" & (i + 1) & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("Cln_MonBimeh", i).Selected = True
                    Return
                End If
            Next
            ' When the save fails the form stays open, so the user can retry without re-entering
            ' data.
            If (InsertBimeh() = True) Then
                MessageBox.Show("اطلاعات بیمه پرسنل با موفقیت ذخیره شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                MessageBox.Show("ذخیره اطلاعات با مشکل مواجه شد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditeBimehManagement", "GetpersonnelInfo")
            Return
        End Try

    End Sub


End Class
