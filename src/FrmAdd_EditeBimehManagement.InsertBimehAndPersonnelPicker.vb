' Saves a List_Tamin header row and its Item_Tamin detail rows from the form's boxes and grid
' inside one committable transaction, inserting a new header or updating the one whose id is in
' TxtIdList depending on Edit. Two helpers query List_Tamin to decide whether a list number may be
' used when adding or editing. Key handlers accept only digits in the list-number and year boxes
' and move focus along the entry fields on Enter. In the grid, typing in the personnel-name column
' opens a People_List picker, fills one row per chosen person with starting values and that
' person's Define_PersonnelTamin data through GetpersonnelInfo, then calls CalculateMoney.
' InsertBimeh and GetpersonnelInfo both use the shared ConectionBank and close it before
' returning.
Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class FrmAdd_EditeBimehManagement
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True once the header and every grid row are committed, and False after a rollback
    ''' when any step throws; the exception itself is not passed on, so the caller only sees the
    ''' Boolean.
    ''' </summary>
    Private Function InsertBimeh() As Boolean
        ' Header id that every detail row is linked to; it comes from the inserted identity on add
        ' and from TxtIdList on edit.
        Dim Id_List As Int64 = 0
        ' The connection is enlisted in this transaction, so the header write, the delete of old
        ' items and all item inserts commit or roll back as one unit.
        Dim myTrans As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()


            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Enlisting needs an open connection, which is why the open comes first.
            ConectionBank.EnlistTransaction(myTrans)
            Dim Com_list_Tamin As String = ""
            ' On add, the trailing SELECT @@IDENTITY makes ExecuteScalar return the new header id.
            ' On edit, the UPDATE targets the id in TxtIdList, and CLng throws on non-numeric
            ' text, which ends in the rollback path.
            If Not Edit Then
                Com_list_Tamin = "INSERT INTO List_Tamin(IdCompany,Year, Month,D_date,ListNumber, Description,ListPersonnel,Total_Day,Total_salaryDay,Total_salaryMonth,Total_BenefitMonth,Total_BenefitNotIncluded,Total_salaryBenefit,Total_Mon,personnelBimeh,OwnerBimeh,InactionBimeh,priceBimeh,IdUser) VALUES(@IdCompany,@Year, @Month,@D_date,@ListNumber, @Description,@ListPersonnel,@Total_Day,@Total_salaryDay,@Total_salaryMonth,@Total_BenefitMonth,@Total_BenefitNotIncluded,@Total_salaryBenefit,@Total_Mon,@personnelBimeh,@OwnerBimeh,@InactionBimeh,@priceBimeh,@IdUser);SELECT @@IDENTITY"
            Else
                Com_list_Tamin = "Update  List_Tamin set IdCompany=@IdCompany,Year=@Year, Month=@Month,D_date=@D_date,ListNumber=@ListNumber, Description=@Description,ListPersonnel=@ListPersonnel,Total_Day=@Total_Day,Total_salaryDay=@Total_salaryDay,Total_salaryMonth=@Total_salaryMonth,Total_BenefitMonth=@Total_BenefitMonth,Total_BenefitNotIncluded=@Total_BenefitNotIncluded,Total_salaryBenefit=@Total_salaryBenefit,Total_Mon=@Total_Mon,personnelBimeh=@personnelBimeh,OwnerBimeh=@OwnerBimeh,InactionBimeh=@InactionBimeh,priceBimeh=@priceBimeh,IdUser=@IdUser  where Id=" & CLng(TxtIdList.Text)
            End If
            Using cmd_list_Tamin As New SqlClient.SqlCommand(Com_list_Tamin, ConectionBank)
                cmd_list_Tamin.Parameters.AddWithValue("@IdCompany", SqlDbType.BigInt).Value = CmbCompany.SelectedValue
                cmd_list_Tamin.Parameters.AddWithValue("@Year", SqlDbType.BigInt).Value = Txtyear.Text.Trim
                ' The month is stored 1-based: the first combo entry (index 0) is saved as 1 and
                ' the twelfth (index 11) as 12.
                cmd_list_Tamin.Parameters.AddWithValue("@Month", SqlDbType.BigInt).Value = CmboListMon.SelectedIndex + 1
                cmd_list_Tamin.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = TxtDate.ThisText
                cmd_list_Tamin.Parameters.AddWithValue("@ListNumber", SqlDbType.BigInt).Value = TxtListNumber.Text.Trim
                cmd_list_Tamin.Parameters.AddWithValue("@Description", SqlDbType.NVarChar).Value = TxtDescription.Text
                ' The CDbl and CDec conversions below throw on empty or non-numeric text, which
                ' sends the whole save to the Catch block, so nothing is written.
                cmd_list_Tamin.Parameters.AddWithValue("@ListPersonnel", SqlDbType.BigInt).Value = CDbl(TxtCountPersonel.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@Total_Day", SqlDbType.BigInt).Value = CDbl(TxtTotalDay.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@Total_salaryDay", SqlDbType.Decimal).Value = CDec(TxtsalaryDay.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@Total_salaryMonth", SqlDbType.Decimal).Value = CDec(TxtsalaryMonth.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@Total_BenefitMonth", SqlDbType.Decimal).Value = CDec(TxtBenefitMonth.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@Total_BenefitNotIncluded", SqlDbType.Decimal).Value = CDec(TxtBenefitNotIncluded.Text.Trim)
                ' This total is computed rather than read from a box; for example, BenefitMonth
                ' 1000 and BenefitNotIncluded 250 store 1250.
                cmd_list_Tamin.Parameters.AddWithValue("@Total_salaryBenefit", SqlDbType.Decimal).Value = CDec(TxtBenefitMonth.Text.Trim) + CDec(TxtBenefitNotIncluded.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@Total_Mon", SqlDbType.Decimal).Value = CDec(TxtTotal_Mon.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@personnelBimeh", SqlDbType.Decimal).Value = CDec(TxtpersonnelBimeh.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@OwnerBimeh", SqlDbType.Decimal).Value = CDec(TxtOwnerBimeh.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@InactionBimeh", SqlDbType.Decimal).Value = CDec(TxtInactionBimeh.Text.Trim)
                cmd_list_Tamin.Parameters.AddWithValue("@priceBimeh", SqlDbType.Decimal).Value = CDec(TxtMonBimeh.Text.Trim)
                ' A user id of 0 is saved as NULL rather than as 0.
                cmd_list_Tamin.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)

                If Not Edit Then
                    Id_List = CLng(cmd_list_Tamin.ExecuteScalar)
                Else
                    cmd_list_Tamin.ExecuteNonQuery()
                    Id_List = CLng(TxtIdList.Text)
                End If
            End Using

            ' On edit, all existing items of the list are deleted and the grid rows are inserted
            ' again, so the grid becomes the complete item set; because this runs inside the
            ' transaction, a later failure brings the old items back.
            If Edit Then
                Using cmd_delete_Item_Tamin As New SqlClient.SqlCommand("Delete Item_Tamin where Idlist=" & Id_List, ConectionBank)
                    cmd_delete_Item_Tamin.ExecuteNonQuery()
                End Using
            End If


            Using cmd_Item_Tamin As New SqlClient.SqlCommand("INSERT INTO Item_Tamin (Idlist,PersonnelTaminId,PersonnelId,StartDate,EndDate,Total_Day,salaryDay,salaryMonth,BenefitMonth,BenefitNotIncluded,Total_salaryBenefit,Total_Mon,DarsadOwner,OwnerBimeh,Darsadpersonnel,personnelBimeh,DarsadInaction,InactionBimeh,Total_Bimeh) VALUES (@Idlist,@PersonnelTaminId,@PersonnelId,@StartDate,@EndDate,@Total_Day,@salaryDay,@salaryMonth,@BenefitMonth,@BenefitNotIncluded,@Total_salaryBenefit,@Total_Mon,@DarsadOwner,@OwnerBimeh,@Darsadpersonnel,@personnelBimeh,@DarsadInaction,@InactionBimeh,@Total_Bimeh)", ConectionBank)
                ' RowCount - 2 leaves out the last grid row, the new-row placeholder. With 4 rows,
                ' indexes 0 to 2 are saved, and with only the placeholder the loop does not run,
                ' so the header is saved with no items.
                For i As Integer = 0 To DGV.RowCount - 2

                    cmd_Item_Tamin.Parameters.AddWithValue("@Idlist", SqlDbType.BigInt).Value = Id_List
                    cmd_Item_Tamin.Parameters.AddWithValue("@PersonnelTaminId", SqlDbType.BigInt).Value = CLng(DGV.Item("Cln_PersonnelTaminId", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@PersonnelId", SqlDbType.BigInt).Value = CLng(DGV.Item("Cln_PersonnelId", i).Value)
                    ' An empty or missing date cell is stored as NULL instead of an empty string.
                    cmd_Item_Tamin.Parameters.AddWithValue("@StartDate", SqlDbType.NVarChar).Value = IIf(String.IsNullOrEmpty(DGV.Item("Cln_StartDate", i).Value), DBNull.Value, DGV.Item("Cln_StartDate", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@EndDate", SqlDbType.NVarChar).Value = IIf(String.IsNullOrEmpty(DGV.Item("Cln_EndDate", i).Value), DBNull.Value, DGV.Item("Cln_EndDate", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@Total_Day", SqlDbType.BigInt).Value = CDbl(DGV.Item("Cln_Total_Day", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@salaryDay", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_salaryDay", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@salaryMonth", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_salaryMonth", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@BenefitMonth", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_BenefitMonth", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@BenefitNotIncluded", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_BenefitNotIncluded", i).Value)
                    ' As in the header, the per-row total is the sum of the two benefit cells
                    ' rather than a stored cell value.
                    cmd_Item_Tamin.Parameters.AddWithValue("@Total_salaryBenefit", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_BenefitMonth", i).Value) + CDec(DGV.Item("Cln_BenefitNotIncluded", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@Total_Mon", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_Total_Mon", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@DarsadOwner", SqlDbType.Float).Value = CDbl(DGV.Item("Cln_DarsadO", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@OwnerBimeh", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_OwnerBimeh", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@Darsadpersonnel", SqlDbType.Float).Value = CDbl(DGV.Item("Cln_DarsadP", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@personnelBimeh", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_personnelBimeh", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@DarsadInaction", SqlDbType.Float).Value = CDbl(DGV.Item("Cln_DarsadIn", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@InactionBimeh", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_InactionBimeh", i).Value)
                    cmd_Item_Tamin.Parameters.AddWithValue("@Total_Bimeh", SqlDbType.Decimal).Value = CDec(DGV.Item("Cln_MonBimeh", i).Value)
                    cmd_Item_Tamin.ExecuteNonQuery()
                    ' Parameters are added again on every pass, so clearing them after each
                    ' execute stops the names from being duplicated on the next row.
                    cmd_Item_Tamin.Parameters.Clear()
                Next
            End Using
            ' Commit comes before the connection is closed; after this point nothing is undone.
            myTrans.Commit()
            myTrans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rollback undoes the header write, the delete and any item rows already inserted in
            ' this call.
            myTrans.Rollback()
            myTrans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True when no List_Tamin row has this list number, meaning the number is free for a
    ''' new list, and False when at least one row has it. The adapter is built from DataSource, so
    ''' it does not depend on ConectionBank.
    ''' </summary>
    Private Function AreYouAddListNumber(ByVal Number As Int64) As Boolean
        Dim Communcation As String = "select ListNumber  from List_Tamin  WHERE ListNumber=" & Number
        Dim DtSet As New DataSet
        Dim DtAdapter As New SqlClient.SqlDataAdapter
        DtSet.Clear()
        If (DtAdapter IsNot Nothing) Then
            DtAdapter.Dispose()
        End If
        DtAdapter = New Data.SqlClient.SqlDataAdapter(Communcation, DataSource)
        DtAdapter.Fill(DtSet, "List_Tamin")
        If DtSet.Tables("List_Tamin").Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns False only when a List_Tamin row has this number, that row's number equals the value
    ''' in TxtListNumber, and it differs from Temp_listnumber. Example: with 20 in the box and a
    ''' matching row, Temp_listnumber 15 gives False and Temp_listnumber 20 gives True. With no
    ''' matching row the result is True.
    ''' </summary>
    Private Function AreYouEditListNumber(ByVal Number As Int64) As Boolean
        Dim Communcation As String = "select ListNumber  from List_Tamin  WHERE ListNumber=" & Number
        Dim DtSet As New DataSet
        Dim DtAdapter As New SqlClient.SqlDataAdapter
        DtSet.Clear()
        If (DtAdapter IsNot Nothing) Then
            DtAdapter.Dispose()
        End If
        DtAdapter = New Data.SqlClient.SqlDataAdapter(Communcation, DataSource)
        DtAdapter.Fill(DtSet, "List_Tamin")
        If DtSet.Tables("List_Tamin").Rows.Count >= 1 Then
            ' Only the first matching row is checked. Or evaluates both sides, and CLng on an
            ' empty or non-numeric TxtListNumber throws here without being caught.
            If DtSet.Tables("List_Tamin").Rows(0).Item("ListNumber") <> CLng(TxtListNumber.Text) Or DtSet.Tables("List_Tamin").Rows(0).Item("ListNumber") = Temp_listnumber Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Any key opens the company drop-down, and Enter also moves focus to the list-number box.
    ''' </summary>
    Private Sub CmbCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyDown
        If CmbCompany.DroppedDown = False Then
            CmbCompany.DroppedDown = True
        End If
        If e.KeyCode = Keys.Enter Then
            TxtListNumber.Focus()
        End If
    End Sub

    Private Sub TxtListNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtListNumber.KeyPress
        ' Only numeric characters and backspace get through; every other typed character is
        ' discarded by marking it handled.
        If (Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub


    Private Sub TxtListNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtListNumber.KeyDown
        ' Key code 13 is Enter, the same key the other handlers test through Keys.Enter.
        If e.KeyCode = 13 Then
            TxtDate.Focus()
        End If
    End Sub

    Private Sub TxtDate_TextChanging(ByVal sender As Object, ByVal e As String) Handles TxtDate.TextChanging

    End Sub

    Private Sub TxtDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' GetMonth is given the date text before focus moves on to the year box.
            GetMonth(TxtDate.ThisText)
            Txtyear.Focus()
        End If
    End Sub

    Private Sub Txtyear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtyear.KeyPress
        ' Same digit-and-backspace filter as the list-number box.
        If (Char.IsNumber(e.KeyChar) = False And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Txtyear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtyear.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmboListMon.Focus()
        End If
    End Sub

#Region "grid"

    Private Sub DGV_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        ' Keeps the grid's active text editor in txt_dgv; because txt_dgv is used in a Handles
        ' clause, it is a WithEvents field, so assigning it here hooks the KeyPress handler below
        ' to whatever cell is being edited.
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    ''' <summary>
    ''' Acts only in the Cln_PersonnelName column. Every key there is marked handled, so no text is
    ''' typed into the cell. When VbackState is True the method stops; otherwise the picker opens.
    ''' Any exception is swallowed without a message.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress
        Try
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_PersonnelName").Index Then
                Dim i As Integer = DGV.CurrentRow.Index

                If VbackState = True Then
                    e.Handled = True
                    Exit Sub
                Else
                    e.Handled = True
                End If
                Dim SalaryKala As New People_List
                ' Limits the picker to people who have at least one Define_PersonnelTamin row, and
                ' shows the select-all box and selection column so several people can be chosen.
                SalaryKala.SalaryPersonnel_Conditon = " AND Define_People.Id  in (select distinct PersonnelId  from Define_PersonnelTamin) "
                SalaryKala.ChkAll.Visible = True
                SalaryKala.DGV.Columns("Cln_select").Visible = True
                SalaryKala.ShowDialog()
                SalaryKala.Dispose()
                DGV.Focus()
                ' After the dialog closes, AllSelectKala is checked first for several chosen
                ' people; Tmp_Namkala and IdKala are used only when that array is empty.
                If AllSelectKala.Length > 0 Then
                    For Each KGo As KalaSelect In AllSelectKala
                        ' With adding switched off, the placeholder row is removed, so Rows.Count
                        ' counts real rows only and a new row is added once i passes the end.
                        ' Example: the current row is 2 in a grid of two real rows plus the
                        ' placeholder; i = 2 adds row 2, and the next person adds row 3.
                        DGV.AllowUserToAddRows = False
                        If i >= DGV.Rows.Count Then DGV.Rows.Add()
                        DGV.Item("Cln_PersonnelName", i).Value = KGo.Namekala
                        DGV.Item("Cln_PersonnelId", i).Value = KGo.IdKala
                        ' The PersonnelId cell is written first because GetpersonnelInfo checks it
                        ' against the id. When no Define_PersonnelTamin data is copied, the text
                        ' columns are blanked and both id columns are set to 0, which InsertBimeh
                        ' later saves as PersonnelTaminId 0.
                        If GetpersonnelInfo(KGo.IdKala, KGo.Namekala, i) = False Then
                            DGV.Item("Cln_FirstName", i).Value = ""
                            DGV.Item("Cln_LastName", i).Value = ""
                            DGV.Item("Cln_CodeBimeh", i).Value = ""
                            DGV.Item("Cln_NameJob", i).Value = ""
                            DGV.Item("Cln_PersonnelTaminId", i).Value = 0
                            DGV.Item("Cln_Id", i).Value = 0
                        End If

                        ' Day count from the chosen month: months 1 to 6 get 31, month 12 gets 29,
                        ' and months 7 to 11 get 30. For example, index 8 is month 9, so the row
                        ' gets 30. With no month selected (index -1) the value is 0, which gives
                        ' 31.
                        If CmboListMon.SelectedIndex + 1 <= 6 Then
                            DGV.Item("Cln_Total_Day", i).Value = 31
                        ElseIf CmboListMon.SelectedIndex + 1 = 12 Then
                            DGV.Item("Cln_Total_Day", i).Value = 29
                        Else
                            DGV.Item("Cln_Total_Day", i).Value = 30
                        End If
                        ' Every filled row starts from the same fixed salary, benefit and
                        ' percentage values, and all insurance amounts start at 0; CalculateMoney
                        ' runs only once, after all rows are filled.
                        DGV.Item("Cln_salaryDay", i).Value = 2388728
                        DGV.Item("Cln_salaryMonth", i).Value = 0
                        DGV.Item("Cln_BenefitMonth", i).Value = 23000000
                        DGV.Item("Cln_BenefitNotIncluded", i).Value = 0
                        DGV.Item("Cln_Total_Mon", i).Value = 0
                        DGV.Item("Cln_DarsadP", i).Value = 7
                        DGV.Item("Cln_DarsadO", i).Value = 20
                        DGV.Item("Cln_DarsadIn", i).Value = 3
                        DGV.Item("Cln_personnelBimeh", i).Value = 0
                        DGV.Item("Cln_OwnerBimeh", i).Value = 0
                        DGV.Item("Cln_InactionBimeh", i).Value = 0
                        DGV.Item("Cln_MonBimeh", i).Value = 0

                        DGV.AllowUserToAddRows = True
                        ' Selection moves from the name cell to the Total_Day cell, but only when
                        ' that column is visible.
                        DGV.Item("Cln_PersonnelName", i).Selected = False
                        If DGV.Columns("Cln_Total_Day").Visible = True Then
                            DGV.Item("Cln_Total_Day", i).Selected = True
                        End If

                        ' Moves to the next row, so several chosen people fill consecutive rows
                        ' starting at the row where typing began.
                        i += 1
                    Next
                ElseIf Tmp_Namkala <> "" Then
                    ' Single-choice path: a row is added, but the values are written into the
                    ' current row through DGV.CurrentRow.Index.
                    DGV.AllowUserToAddRows = False
                    DGV.Rows.Add()

                    DGV.Item("Cln_PersonnelName", DGV.CurrentRow.Index).Value = Tmp_Namkala
                    DGV.Item("Cln_PersonnelId", DGV.CurrentRow.Index).Value = IdKala
                    If GetpersonnelInfo(IdKala, Tmp_Namkala, DGV.CurrentRow.Index) = False Then
                        DGV.Item("Cln_FirstName", DGV.CurrentRow.Index).Value = ""
                        DGV.Item("Cln_LastName", DGV.CurrentRow.Index).Value = ""
                        DGV.Item("Cln_CodeBimeh", DGV.CurrentRow.Index).Value = ""
                        DGV.Item("Cln_NameJob", DGV.CurrentRow.Index).Value = ""
                        DGV.Item("Cln_PersonnelTaminId", DGV.CurrentRow.Index).Value = 0
                        DGV.Item("Cln_Id", DGV.CurrentRow.Index).Value = 0
                    End If

                    If CmboListMon.SelectedIndex + 1 <= 6 Then
                        DGV.Item("Cln_Total_Day", DGV.CurrentRow.Index).Value = 31
                    ElseIf CmboListMon.SelectedIndex + 1 = 12 Then
                        DGV.Item("Cln_Total_Day", DGV.CurrentRow.Index).Value = 29
                    Else
                        DGV.Item("Cln_Total_Day", DGV.CurrentRow.Index).Value = 30
                    End If


                    DGV.Item("Cln_salaryDay", DGV.CurrentRow.Index).Value = 2388728
                    DGV.Item("Cln_salaryMonth", DGV.CurrentRow.Index).Value = 0
                    DGV.Item("Cln_BenefitMonth", DGV.CurrentRow.Index).Value = 23000000
                    DGV.Item("Cln_BenefitNotIncluded", DGV.CurrentRow.Index).Value = 0
                    DGV.Item("Cln_Total_Mon", DGV.CurrentRow.Index).Value = 0
                    DGV.Item("Cln_DarsadP", DGV.CurrentRow.Index).Value = 7
                    DGV.Item("Cln_DarsadO", DGV.CurrentRow.Index).Value = 20
                    DGV.Item("Cln_DarsadIn", DGV.CurrentRow.Index).Value = 3
                    DGV.Item("Cln_personnelBimeh", DGV.CurrentRow.Index).Value = 0
                    DGV.Item("Cln_OwnerBimeh", DGV.CurrentRow.Index).Value = 0
                    DGV.Item("Cln_InactionBimeh", DGV.CurrentRow.Index).Value = 0
                    DGV.Item("Cln_MonBimeh", DGV.CurrentRow.Index).Value = 0
                    DGV.AllowUserToAddRows = True
                    DGV.Item("Cln_PersonnelName", DGV.CurrentRow.Index).Selected = False
                    If DGV.Columns("Cln_Total_Day").Visible = True Then
                        DGV.Item("Cln_Total_Day", DGV.CurrentRow.Index).Selected = True
                    End If
                    DGV.RefreshEdit()

                    ' When the current row is the last counted row, one more row is added below it
                    ' for the next entry.
                    If DGV.Rows.Count <= DGV.CurrentRow.Index + 1 Then
                        DGV.Rows.Add()
                    End If
                End If
                ' Runs after either fill path, and also when nothing was chosen in the picker.
                CalculateMoney()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies Id, CodeBimeh, FirstName, LastName and NameJob from the first Define_PersonnelTamin
    ''' row of the person into grid row `row`. Returns True only when such a row exists and the
    ''' row's Cln_PersonnelId cell equals Id. When no row exists, or on an error, it returns False.
    ''' When the cell differs from Id, execution reaches the end and returns the default, also
    ''' False.
    ''' </summary>
    Private Function GetpersonnelInfo(ByVal Id As Int64, ByVal Namep As String, ByVal row As Integer) As Boolean


        Try
            ' The connection is opened only when it is fully Closed, because callers may reach
            ' this method with the shared connection in another state.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Using cmd_listPersonnel As New SqlClient.SqlCommand("select * from Define_PersonnelTamin   where PersonnelId=" & Id, ConectionBank)
                Dim Reader As SqlClient.SqlDataReader = cmd_listPersonnel.ExecuteReader

                If Reader.HasRows Then
                    Reader.Read()
                    If CLng(DGV.Item("Cln_PersonnelId", row).Value) = Id Then

                        DGV.Item("Cln_PersonnelTaminId", row).Value = Reader.Item("Id")
                        DGV.Item("Cln_CodeBimeh", row).Value = Reader.Item("CodeBimeh")
                        DGV.Item("Cln_FirstName", row).Value = Reader.Item("FirstName")
                        DGV.Item("Cln_LastName", row).Value = Reader.Item("LastName")
                        DGV.Item("Cln_NameJob", row).Value = Reader.Item("NameJob")
                        ' The connection is closed before returning. The grid handler calls this
                        ' once per chosen person, so each call opens and closes it again.
                        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                        Return True
                    End If

                Else
                    If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                    Return False
                End If
            End Using
        Catch ex As Exception
            ' The error text, stack trace, form name and method name are passed to GetError;
            ' returning False then makes the caller blank the row's detail columns.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditeBimehManagement", "GetpersonnelInfo")
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try
    End Function
#End Region
End Class
