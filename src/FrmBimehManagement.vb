Imports System.Data.SqlClient

''' <summary>
''' The social-insurance lists (List_Tamin, one per workshop and month) with the personnel lines of
''' the current list (Item_Tamin). New and Edit open FrmAdd_EditeBimehManagement, the disk-file
''' button FrmBackupBimeh. FrmAdd_EditeBimehManagement also opens it as a picker: with the editing
''' buttons hidden and Select shown, a pick sets state_select and CurrentIdlist_Selected.
''' </summary>
Public Class FrmBimehManagement
    ''' <summary>
    ''' A caller that opens the form as a picker reads this after ShowDialog. Only BtnSelect_Click
    ''' sets it to True; Cancel and Exit set it back to False.
    ''' </summary>
    Public state_select As Boolean = False
    ''' <summary>
    ''' The Id of the picked list. It is meaningful only when state_select is True.
    ''' </summary>
    Public CurrentIdlist_Selected As Long = 0

    Private Sub FrmBimehManagement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGV.AutoGenerateColumns = False
        DGV2.AutoGenerateColumns = False
        FillDgv()
    End Sub

    ''' <summary>
    ''' Lists are ordered newest first by D_date and then by Id. Because of the inner join, a list
    ''' whose workshop row is missing is not shown.
    ''' </summary>
    Private Sub FillDgv()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT List_Tamin.Id ,Define_CompanyTamin.NameCompany ,List_Tamin.ListNumber ,List_Tamin.[Year] ,List_Tamin.[Month] ,List_Tamin.D_date ,List_Tamin.ListPersonnel ,List_Tamin.Total_Mon ,List_Tamin.priceBimeh ,List_Tamin.[Description] FROM List_Tamin INNER JOIN Define_CompanyTamin ON Define_CompanyTamin.id = List_Tamin.IdCompany ORDER BY List_Tamin.D_date DESC ,List_Tamin.Id DESC", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
            ' FillItems runs after each reload so the personnel grid always matches the current
            ' list. When the grid is empty it queries Idlist 0.
            FillItems()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBimehManagement", "FillDgv")
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when there is no current row. CheckRow and FillItems both rely on this value.
    ''' </summary>
    Private ReadOnly Property CurrentIdList As Long
        Get
            If DGV.CurrentRow Is Nothing Then Return 0
            Return CLng(DGV.CurrentRow.Cells("Cln_Id").Value)
        End Get
    End Property

    Private Sub FillItems()
        Try
            Dim Dt As New DataTable
            ' Each line gets the person's name by joining Item_Tamin to Define_PersonnelTamin and
            ' then to Define_People. A line whose personnel record is missing drops out of the
            ' inner joins.
            Using Da As New SqlDataAdapter("SELECT Item_Tamin.id AS IdItem ,Define_People.Nam AS PersonnelName ,Define_PersonnelTamin.CodeBimeh ,Define_PersonnelTamin.NameJob ,Item_Tamin.Total_Day ,Item_Tamin.Total_Mon ,Item_Tamin.Total_Bimeh FROM Item_Tamin INNER JOIN Define_PersonnelTamin ON Item_Tamin.PersonnelTaminId = Define_PersonnelTamin.id INNER JOIN Define_People ON Define_People.id = Define_PersonnelTamin.PersonnelId WHERE Item_Tamin.Idlist=@Idlist", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Idlist", CurrentIdList)
                Da.Fill(Dt)
            End Using
            DGV2.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBimehManagement", "FillItems")
        End Try
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        ' SelectionChanged can fire while DGV has no data source yet, before the first FillDgv.
        ' Those early events are ignored.
        If DGV.DataSource IsNot Nothing Then FillItems()
    End Sub

    Private Function CheckRow() As Boolean
        ' Every action on a list starts with this guard, so a 0 id never reaches the SQL.
        If CurrentIdList = 0 Then
            MessageBox.Show("لیستی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        ' The editor is shown modally, and the grid is reloaded whether the user saved or
        ' cancelled.
        Using Frm As New FrmAdd_EditeBimehManagement
            Frm.Edit = False
            Frm.ShowDialog()
        End Using
        FillDgv()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If Not CheckRow() Then Exit Sub
        Using Frm As New FrmAdd_EditeBimehManagement
            Frm.Edit = True
            ' The editor receives the list to edit as text in its TxtIdList box, together with
            ' Edit set to True.
            Frm.TxtIdList.Text = CStr(CurrentIdList)
            Frm.ShowDialog()
        End Using
        FillDgv()
    End Sub

    Private Sub BtnDeleteList_Click(sender As Object, e As EventArgs) Handles BtnDeleteList.Click
        If Not CheckRow() Then Exit Sub
        If MessageBox.Show("آیا مایل به حذف لیست انتخاب شده هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The lines are deleted before the list header, in one batch that shares @Idlist.
            Using Cmd As New SqlCommand("DELETE FROM Item_Tamin WHERE Idlist=@Idlist DELETE FROM List_Tamin WHERE Id=@Idlist", ConectionBank)
                Cmd.Parameters.AddWithValue("@Idlist", CurrentIdList)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The list number is read from the current row, which is still the deleted list
            ' because FillDgv runs only afterwards.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "بیمه تامین اجتماعی", "حذف", "لیست شماره " & CStr(DGV.CurrentRow.Cells("Cln_ListNumber").Value), "")
            FillDgv()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBimehManagement", "BtnDeleteList_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current personnel line and recomputes the list's totals from the lines left, as
    ''' FrmAdd_EditeBimehManagement sums them (the insurance total is the three shares added).
    ''' </summary>
    Private Sub BtnDeletePersonnel_Click(sender As Object, e As EventArgs) Handles BtnDeletePersonnel.Click
        If Not CheckRow() Then Exit Sub
        If DGV2.CurrentRow Is Nothing Then
            MessageBox.Show("پرسنلی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("آیا مایل به حذف " & CStr(DGV2.CurrentRow.Cells("Cln_PersonnelName").Value) & " از لیست هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The line delete and the totals recomputation commit together, so the header totals
            ' always match the remaining lines. A failure leaves both untouched.
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                ' After the line is deleted, a single UPDATE…FROM copies every header total from
                ' one aggregate over the remaining lines. Removing the last person gives COUNT 0,
                ' and ISNULL turns the empty SUMs into 0 rather than NULL. priceBimeh is the three
                ' shares added together: 700, 2000 and 300 give 3000.
                Using Cmd As New SqlCommand("DELETE FROM Item_Tamin WHERE id=@IdItem " &
                                            "UPDATE List_Tamin SET ListPersonnel=T.C ,Total_Day=T.D ,Total_salaryDay=T.SD ,Total_salaryMonth=T.SM ,Total_BenefitMonth=T.BM ,Total_BenefitNotIncluded=T.BN ,Total_salaryBenefit=T.SB ,Total_Mon=T.M ,personnelBimeh=T.P ,OwnerBimeh=T.O ,InactionBimeh=T.I ,priceBimeh=T.P + T.O + T.I " &
                                            "FROM (SELECT C=COUNT(*) ,D=ISNULL(SUM(Total_Day),0) ,SD=ISNULL(SUM(salaryDay),0) ,SM=ISNULL(SUM(salaryMonth),0) ,BM=ISNULL(SUM(BenefitMonth),0) ,BN=ISNULL(SUM(BenefitNotIncluded),0) ,SB=ISNULL(SUM(Total_salaryBenefit),0) ,M=ISNULL(SUM(Total_Mon),0) ,P=ISNULL(SUM(personnelBimeh),0) ,O=ISNULL(SUM(OwnerBimeh),0) ,I=ISNULL(SUM(InactionBimeh),0) FROM Item_Tamin WHERE Idlist=@Idlist) AS T WHERE List_Tamin.Id=@Idlist", ConectionBank, Tr)
                    ' Both ids are read from the grids as they were before this delete.
                    Cmd.Parameters.AddWithValue("@IdItem", CLng(DGV2.CurrentRow.Cells("Cln_IdItem").Value))
                    Cmd.Parameters.AddWithValue("@Idlist", CurrentIdList)
                    Cmd.ExecuteNonQuery()
                End Using
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' DGV2.CurrentRow still refers to the removed line here, because the grids are rebound
            ' only afterwards.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "بیمه تامین اجتماعی", "حذف پرسنل", CStr(DGV2.CurrentRow.Cells("Cln_PersonnelName").Value), "")
            ' The list's row index is saved before FillDgv rebinds the grid. If the reloaded grid
            ' still has that row, it becomes current again, and its selection change reloads that
            ' list's lines. Deleting a line changes neither D_date nor Id, so the order is
            ' unchanged.
            Dim Idx As Integer = DGV.CurrentRow.Index
            FillDgv()
            If Idx < DGV.RowCount Then DGV.CurrentCell = DGV.Rows(Idx).Cells("Cln_Company")
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBimehManagement", "BtnDeletePersonnel_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the current list: its lines with the workshop data in DataSetBimeh.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        If Not CheckRow() Then Exit Sub
        Try
            Dim Ds As New DataSetBimeh
            ' Returns one row per personnel line, each repeating the list and workshop fields. Ids
            ' and numbers are cast to NVARCHAR, and missing start and end dates become empty
            ' strings.
            Using Da As New SqlDataAdapter("SELECT Idlist=CAST(List_Tamin.id AS NVARCHAR(20)) ,IdItem=CAST(Item_Tamin.id AS NVARCHAR(20)) ,personnelId=CAST(Item_Tamin.PersonnelId AS NVARCHAR(20)) ,personnelName=Define_People.Nam " &
                                           ",Define_PersonnelTamin.CodeBimeh ,Define_PersonnelTamin.NameJob ,Define_PersonnelTamin.NumberCode ,Define_PersonnelTamin.NationalCode ,Define_PersonnelTamin.FatherName ,StartDate=ISNULL(Item_Tamin.StartDate,'') ,EndDate=ISNULL(Item_Tamin.EndDate,'') " &
                                           ",Item_Tamin.Total_Day ,Item_Tamin.salaryDay ,Item_Tamin.salaryMonth ,Item_Tamin.BenefitMonth ,Item_Tamin.Total_Mon ,Item_Tamin.personnelBimeh ,Item_Tamin.OwnerBimeh ,Item_Tamin.InactionBimeh ,Item_Tamin.Total_Bimeh " &
                                           ",Define_CompanyTamin.NameCompany ,ListNumber=CAST(List_Tamin.ListNumber AS NVARCHAR(20)) ,RadifPeyman=CAST(Define_CompanyTamin.RadifPeyman AS NVARCHAR(20)) ,CodeTamin=CAST(Define_CompanyTamin.CodeTamin AS NVARCHAR(20)) ,Define_CompanyTamin.NameOwner ,Define_CompanyTamin.[Address] " &
                                           "FROM List_Tamin INNER JOIN Item_Tamin ON Item_Tamin.Idlist = List_Tamin.id INNER JOIN Define_PersonnelTamin ON Item_Tamin.PersonnelTaminId = Define_PersonnelTamin.id INNER JOIN Define_People ON Define_People.id = Define_PersonnelTamin.PersonnelId INNER JOIN Define_CompanyTamin ON Define_CompanyTamin.id = List_Tamin.IdCompany WHERE List_Tamin.id=@Idlist", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Idlist", CurrentIdList)
                Da.Fill(Ds.DataTable1)
            End Using
            ' A list with no lines produces no rows from the inner joins, so nothing is printed.
            If Ds.DataTable1.Rows.Count = 0 Then
                MessageBox.Show("اطلاعاتی برای چاپ وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim Rp As New CRP_taminnamawjudi
            Rp.SetDataSource(Ds)
            ' The report is shown in a maximized right-to-left form built on the spot. The Using
            ' block disposes that form when the viewer is closed.
            Using F As New Form With {.Text = "چاپ لیست بیمه", .WindowState = FormWindowState.Maximized, .RightToLeft = RightToLeft.Yes, .RightToLeftLayout = True}
                Dim Viewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill, .ReportSource = Rp}
                F.Controls.Add(Viewer)
                F.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBimehManagement", "BtnPrint_Click")
        End Try
    End Sub

    Private Sub BtnBackupBimeh_Click(sender As Object, e As EventArgs) Handles BtnBackupBimeh.Click
        If Not CheckRow() Then Exit Sub
        Try
            Dim Dt As New DataTable
            ' Reads the header and workshop fields of the current list to pass to FrmBackupBimeh.
            Using Da As New SqlDataAdapter("SELECT List_Tamin.id ,List_Tamin.ListNumber ,List_Tamin.[Year] ,List_Tamin.[Month] ,Define_CompanyTamin.NameCompany ,Define_CompanyTamin.CodeTamin ,Define_CompanyTamin.RadifPeyman ,Define_CompanyTamin.NameOwner ,Define_CompanyTamin.[Address] FROM List_Tamin INNER JOIN Define_CompanyTamin ON Define_CompanyTamin.id = List_Tamin.IdCompany WHERE List_Tamin.id=@Idlist", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Idlist", CurrentIdList)
                Da.Fill(Dt)
            End Using
            ' If the list or its workshop row is gone since the grid was loaded, FrmBackupBimeh
            ' does not open.
            If Dt.Rows.Count = 0 Then Exit Sub
            Dim R As DataRow = Dt.Rows(0)
            Using Frm As New FrmBackupBimeh
                ' Each field reaches FrmBackupBimeh as text in one of its boxes. ToString turns
                ' DBNull into an empty string.
                Frm.TxtIdlist.Text = R("id").ToString
                Frm.TxtListNumber.Text = R("ListNumber").ToString
                Frm.Txtyear.Text = R("Year").ToString
                Frm.TxtMonth.Text = R("Month").ToString
                Frm.TxtNameCompany.Text = R("NameCompany").ToString
                Frm.TxtCodeTamin.Text = R("CodeTamin").ToString
                Frm.TxtRadifPeyman.Text = R("RadifPeyman").ToString
                Frm.TxtNameOwner.Text = R("NameOwner").ToString
                Frm.TxtAddress.Text = R("Address").ToString
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBimehManagement", "BtnBackupBimeh_Click")
        End Try
    End Sub

    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        If Not CheckRow() Then Exit Sub
        ' The id is stored before closing so the caller can still read it from the closed form.
        CurrentIdlist_Selected = CurrentIdList
        state_select = True
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' A double-click picks the list in picker mode. Otherwise it opens the editor if the Edit
        ' button is shown.
        If BtnSelect.Visible Then
            BtnSelect_Click(Nothing, Nothing)
        ElseIf BtnEdit.Visible Then
            BtnEdit_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, BtnExit.Click
        ' Both Cancel and Exit clear state_select, so the caller sees that nothing was picked.
        state_select = False
        Me.Close()
    End Sub
End Class
