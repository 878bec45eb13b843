' Manages tiered discount rules for product baskets, where each rule row gives an amount range
' (AzMon to TaMon), a percentage (Darsad), an active flag, an optional date window and a product
' group. On load, the access string is checked, rules without a group are copied to every group,
' and then two grids are filled. DGV1 lists one row per distinct basket, date window, active flag
' and group, and DGV2 shows that row's tiers by filtering the shared view Dtv. Every add, edit or
' delete reloads both grids, so DGV2's filter always runs against fresh data.
Imports System.Data.SqlClient
Public Class FrmSabadRDiscount
    ''' <summary>
    ''' Holds every tier row loaded by FillDgv2; DGV1_SelectionChanged narrows it with RowFilter
    ''' instead of querying again.
    ''' </summary>
    Dim Dtv As New DataView
    Dim GDtv As New DataView
    Private Sub FrmSabadRDiscount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "-1" skips all checks, and an empty string means no rights were set. Otherwise a first
        ' character of 0 closes the form, and characters 1 to 4 are read later by SetButton.
        Access_Form = Get_Access_Form("F221")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' Ungrouped rules must get a group before the grids load, because DGV1_SelectionChanged
        ' builds its filter with IdGroup and a missing value breaks it.
        InsertIdGroup()
        FillDgv1()
        FillDgv2()
        DGV1_SelectionChanged(Nothing, Nothing)
        SetButton()
        ' AllowEdit below zero closes the form; a value of 1 leaves the grids and Print usable but
        ' blocks New, Edit and Delete.
        If AllowEdit < 0 Then
            MessageBox.Show("وضعیت دوره مالی نا مشخص است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        ElseIf AllowEdit = 1 Then
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDel.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Gives a group to every rule whose IdGroup is null. The first group takes the existing rows
    ''' through an UPDATE, and each further group gets an INSERTed copy of them. For example, 3
    ''' ungrouped rows and 4 groups give 3 updated rows plus 9 inserted ones, 12 in all. With no
    ''' groups, nothing changes.
    ''' </summary>
    Private Sub InsertIdGroup()
        Try
            Dim SDA As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            SDA = New SqlClient.SqlDataAdapter("Select Idsabad ,AzMon,TaMon,Darsad,Active,ActiveDate,Date1,Date2,IdGroup from DefinesabadRDiscount where IdGroup is null", DataSource)
            SDA.Fill(dt)
            ' dt was filled before the UPDATE runs, so it still holds the original rows to copy
            ' for groups 2 onward.
            If dt.Rows.Count > 0 Then
                Dim SDAG As New SqlClient.SqlDataAdapter
                Dim DTG As New DataTable
                SDAG = New SqlClient.SqlDataAdapter("Select Id,nam from Define_Group_P", DataSource)
                SDAG.Fill(DTG)
                ' ConectionBank is shared, so it is opened only when not already open and closed
                ' again on both the success and the error path.
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                For j = 0 To DTG.Rows.Count - 1
                    If j = 0 Then
                        Using Cmd As New SqlClient.SqlCommand("Update DefinesabadRDiscount Set IdGroup=@IdGroup where IdGroup is null", ConectionBank)
                            Cmd.Parameters.AddWithValue("@IdGroup", DTG.Rows(j)("Id"))
                            Cmd.ExecuteNonQuery()
                        End Using
                    Else
                        Dim Strqr As String = "INSERT INTO DefineSabadRDiscount(IdSabad,AzMon,TaMon,Darsad,Active,ActiveDate,Date1,Date2,IdGroup) VALUES(@IdSabad,@AzMon,@TaMon,@Darsad,@Active,@ActiveDate,@Date1,@Date2,@IdGroup)"
                        Using cmd As New SqlClient.SqlCommand(Strqr, ConectionBank)
                            For i = 0 To dt.Rows.Count - 1
                                cmd.Parameters.AddWithValue("@IdSabad", SqlDbType.BigInt).Value = dt.Rows(i)("Idsabad")
                                cmd.Parameters.AddWithValue("@AzMon", SqlDbType.BigInt).Value = dt.Rows(i)("AzMon")
                                cmd.Parameters.AddWithValue("@TaMon", SqlDbType.Float).Value = dt.Rows(i)("TaMon")
                                cmd.Parameters.AddWithValue("@Darsad", SqlDbType.BigInt).Value = dt.Rows(i)("Darsad")
                                cmd.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = dt.Rows(i)("Active")
                                cmd.Parameters.AddWithValue("@ActiveDate", SqlDbType.Bit).Value = dt.Rows(i)("ActiveDate")
                                cmd.Parameters.AddWithValue("@Date1", SqlDbType.NVarChar).Value = dt.Rows(i)("Date1")
                                cmd.Parameters.AddWithValue("@Date2", SqlDbType.NVarChar).Value = dt.Rows(i)("Date2")
                                cmd.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = DTG.Rows(j)("Id")
                                cmd.ExecuteNonQuery()
                                ' AddWithValue adds new parameters on every pass, so they are
                                ' cleared after each insert; otherwise the next row would add
                                ' duplicate names.
                                cmd.Parameters.Clear()
                            Next
                        End Using
                    End If
                Next
            End If
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount", "GetTblFactorRowRDiscount")
            Me.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Turns characters 1 to 4 of the access string into the enabled state of New, Edit, Delete and
    ''' Print in that order, so "11010" disables Edit and Print. A character that CDbl cannot parse,
    ''' or a string shorter than five, lands in the catch and closes the form.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F221")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    BtnNew.Enabled = False
                    BtnEdit.Enabled = False
                    BtnDel.Enabled = False
                    BtnPrint.Enabled = False
                    Exit Sub
                End If
                If CDbl(Access_Form.Substring(1, 1)) = 0 Then BtnNew.Enabled = False
                If CDbl(Access_Form.Substring(2, 1)) = 0 Then BtnEdit.Enabled = False
                If CDbl(Access_Form.Substring(3, 1)) = 0 Then BtnDel.Enabled = False
                If CDbl(Access_Form.Substring(4, 1)) = 0 Then BtnPrint.Enabled = False
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount", "SetButton")
            Me.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The dialog saves its own changes, so both grids are reloaded afterwards.
    ''' </summary>
    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Using Frm As New FrmAddEditSabadRDiscount
            Frm.Edit = False
            Frm.ShowDialog()
        End Using
        FillDgv1()
        FillDgv2()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        If DGV2.RowCount = 0 Or DGV1.CurrentRow Is Nothing Then
            MessageBox.Show("سبد کالایی برای ویرایش انتخاب نشده است", "کاربرگرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The index is kept so that the same DGV1 position can be selected again after the reload.
        Dim Ind As Integer = DGV1.CurrentRow.Index
        Using Frm As New FrmAddEditSabadRDiscount
            Frm.Edit = True
            Frm.Idsabad = DGV1.CurrentRow.Cells("Cln_IdSabad").Value
            Frm.ActivDate = DGV1.CurrentRow.Cells("ClnActiveDate").Value
            Frm.Activ = DGV1.CurrentRow.Cells("ClnActive").Value
            Frm.IdGroup = DGV1.CurrentRow.Cells("Cln_IdG").Value
            Frm.GroupName = DGV1.CurrentRow.Cells("Cln_GroupName").Value
            ' Date1 and Date2 are passed only for date-bound rules; otherwise they hold '--' from
            ' the query's isnull.
            If DGV1.CurrentRow.Cells("ClnActiveDate").Value = True Then
                Frm.Date1 = DGV1.CurrentRow.Cells("ClnDate1").Value
                Frm.Date2 = DGV1.CurrentRow.Cells("ClnDate2").Value
            End If
            ' AllSelectKala is rebuilt with one entry per visible DGV2 tier, growing by one
            ' element each pass, and the edit dialog reads it as the current tier list.
            ReDim AllSelectKala(-1)
            For Each Row As DataGridViewRow In DGV2.Rows
                ReDim Preserve AllSelectKala(AllSelectKala.Length)
                AllSelectKala(AllSelectKala.Length - 1).CostL_4 = Row.Cells("Cln_Az").Value
                AllSelectKala(AllSelectKala.Length - 1).Costl_5 = Row.Cells("Cln_Ta").Value
                AllSelectKala(AllSelectKala.Length - 1).Darsad1 = Row.Cells("Cln_Darsad").Value
            Next
            Frm.ShowDialog()
        End Using
        FillDgv1()
        FillDgv2()
        ' If the reload leaves fewer rows than Ind, the reselect throws and is ignored, which
        ' leaves the grid's default selection.
        Try
            DGV1.Rows(Ind).Cells("Cln_SabadName").Selected = True
            DGV1_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillDgv1()
        Try
            Dim SDA As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            ' DISTINCT makes one row per basket, date window, active flag and group from the many
            ' tier rows. LEFT JOIN keeps rules whose group has no name row, and isnull turns
            ' missing dates into '--' so that DGV2's filter can match them as text.
            SDA = New SqlClient.SqlDataAdapter("SELECT DISTINCT Define_Sabad.SabadName ,isnull(DefinesabadRDiscount.Date1, '--') AS Date1 ,isnull(DefinesabadRDiscount.Date2, '--') AS Date2 ,DefinesabadRDiscount.Active ,DefinesabadRDiscount.ActiveDate ,Define_Sabad.IdSabad ,DefinesabadRDiscount.Idgroup ,Define_Group_P.nam As GrpName FROM DefinesabadRDiscount INNER JOIN Define_Sabad ON Define_Sabad.IdSabad = DefinesabadRDiscount.idsabad LEFT JOIN Define_Group_P on Define_Group_P.id=IdGroup", DataSource)
            SDA.Fill(dt)
            DGV1.DataSource = dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount", "FillDgv1")
            Me.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub FillDgv2()
        Try
            Dim SDA As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            ' Loads every tier of every basket, with the same '--' date substitution as FillDgv1,
            ' so the text comparison in the row filter matches both grids.
            SDA = New SqlClient.SqlDataAdapter("SELECT DefinesabadRDiscount.id ,DefinesabadRDiscount.azmon ,tamon ,Darsad ,DefinesabadRDiscount.IdSabad ,DefinesabadRDiscount.ActiveDate ,isnull(DefinesabadRDiscount.Date1, '--') AS Date1 ,isnull(DefinesabadRDiscount.Date2, '--') AS Date2,IdGroup FROM DefinesabadRDiscount INNER JOIN Define_Sabad ON Define_Sabad.IdSabad = DefinesabadRDiscount.Idsabad", DataSource)
            SDA.Fill(dt)
            Dtv = dt.DefaultView
            ' Called here because Dtv was just replaced, and the new view must get the current
            ' DGV1 filter before DGV2 binds it.
            DGV1_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount", "GetTblFactorRowRDiscount")
            Me.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub DGV1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.SelectionChanged
        Try
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            ' Builds a DataView filter from the selected DGV1 row, for example "Idsabad=5 And
            ' ActiveDate =True And Date1='--' And Date2='--' And IdGroup=2". If a cell yields an
            ' empty or invalid value, such as a null group, the expression fails and the catch
            ' runs.
            Dtv.RowFilter = "Idsabad=" & DGV1.CurrentRow.Cells("Cln_IdSabad").Value & " And ActiveDate =" & DGV1.CurrentRow.Cells("ClnActiveDate").Value & " And Date1='" & DGV1.CurrentRow.Cells("ClnDate1").Value & "' And Date2='" & DGV1.CurrentRow.Cells("ClnDate2").Value & "' And IdGroup=" & DGV1.CurrentRow.Cells("Cln_IdG").Value
            DGV2.DataSource = Dtv
        Catch ex As Exception
            ' On a failed filter, DGV2 is narrowed to IdSabad 0 instead of showing every tier.
            Dtv.RowFilter = "Idsabad= 0"
            DGV2.DataSource = Dtv
        End Try
    End Sub
    ''' <summary>
    ''' Draws a header label at the top right and a 1-based row number 40 pixels in from the grid's
    ''' right edge on each row, matching the right-to-left layout.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using Brsh As New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, Brsh, DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV1.DefaultCellStyle.Font, Brsh, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' Same right-aligned row numbering as DGV1, applied to the tier grid.
    ''' </summary>
    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using Brsh As New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, Brsh, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV2.DefaultCellStyle.Font, Brsh, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' The check requires a tier row in DGV2, but DellDiscount deletes by the DGV1 row's basket and
    ''' group, so all tiers of that basket and group go at once.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If DGV2.RowCount = 0 Or DGV2.CurrentRow Is Nothing Then
            MessageBox.Show("ردیفی برای حذف وجود ندارد", "کاربرگرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("آیا برای حذف ردیف تخفیفی مورد نظر مطمئن هستید ؟", "کاربرگرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            DellDiscount()
            FillDgv1()
            FillDgv2()
        End If
        ' When no DGV1 row remains, SelectionChanged has nothing to filter by, so DGV2 is narrowed
        ' by hand to avoid showing leftover tiers.
        If DGV1.RowCount = 0 Then
            Dtv.RowFilter = "IdSabad=0"
            DGV2.DataSource = Dtv
        End If
    End Sub
    ''' <summary>
    ''' Deletes every rule for the selected basket and group, whatever its date window or active
    ''' flag. Errors are logged and the form stays open, and callers reload the grids afterwards.
    ''' </summary>
    Private Sub DellDiscount()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("Delete From DefinesabadRDiscount where IdSabad=@IdSabad And IdGroup=@IdGroup", ConectionBank)
                cmd.Parameters.AddWithValue("@IdSabad", DGV1.CurrentRow.Cells("Cln_IdSabad").Value)
                cmd.Parameters.AddWithValue("@IdGroup", DGV1.CurrentRow.Cells("Cln_IdG").Value)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount", "DellDiscount")
        End Try
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If DGV1.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("گزارشی جهت چاپ وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The form stays disabled while the print dialog is open and is enabled again on both the
        ' normal and the error path.
        Me.Enabled = False
        Try
            Using frmp As New FrmPrint
                ' The report query has no filter, so it prints every basket and group rather than
                ' only the selection. The CASE maps Active 1 and 0 to text labels.
                frmp.PrintSQl = "SELECT Define_Sabad.SabadName ,ISNULL(DefinesabadRDiscount.Date1, '--') AS FDate ,ISNULL(DefinesabadRDiscount.Date2, '--') AS ToDate ,CASE DefinesabadRDiscount.Active WHEN 1 THEN N'فعال' WHEN 0 THEN N'غیر فعال' END AS ActiveORInactive ,DefinesabadRDiscount.AzMon AS FMon ,DefinesabadRDiscount.TaMon AS ToMon ,DefinesabadRDiscount.Darsad AS Discount ,Define_Group_P.nam As GrpName FROM DefinesabadRDiscount INNER JOIN Define_Sabad ON Define_Sabad.IdSabad = DefinesabadRDiscount.idsabad LEFT JOIN Define_Group_P on Define_Group_P.id=IdGroup"
                frmp.CHoose = "SABADRDISCOUNT"
                frmp.ShowDialog()
            End Using
            Me.Enabled = True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount", "BtnPrint_Click")
            Me.Enabled = True
        End Try
    End Sub
End Class
