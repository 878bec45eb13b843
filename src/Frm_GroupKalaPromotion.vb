' Manages two lists backed by SQL Server tables: discount rules per pair of product groups
' (GroupKalaPromotion) and the items excluded from those group discounts (ExcludeGKP). On load the
' form checks access and the financial-period flag, adds the date columns to GroupKalaPromotion if
' they are missing, then fills DGV and DGV1. Every database step opens the shared ConectionBank
' only when it is closed and closes it afterwards, including on failure. Adding or editing a rule
' is done in the Frm_AddGKPromotion dialog, and each grid is reloaded after any change to its
' table.
Imports System.Data.SqlClient

Public Class Frm_GroupKalaPromotion

    Private Sub Frm_GroupKalaPromotion_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Get_Access_Form returns a permission string for this form code. The value "-1" skips
        ' both checks. An empty string closes the form. A string whose first character is 0 also
        ' closes it. Any other first digit lets loading continue.
        Access_Form = Get_Access_Form("F167")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            ElseIf CDbl(Access_Form.Substring(0, 1)) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If

        ' AllowEdit is shared state. A negative value closes the form. A value of 1 makes it
        ' read-only by disabling all five editing buttons, so both grids can still be viewed.
        If AllowEdit < 0 Then
            MessageBox.Show("وضعیت دوره مالی نا مشخص است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        ElseIf AllowEdit = 1 Then
            Btn_new.Enabled = False
            Btn_Edit.Enabled = False
            Btn_Delete.Enabled = False
            Btn_New2.Enabled = False
            Btn_del2.Enabled = False
        End If

        ' This must run before Fill_Dgv, because that query reads ActiveDate, Date1 and Date2 and
        ' would fail on a table that lacks them.
        Alter_GroupKalaPromotion_Add_Date()
        Fill_Dgv()
        Fill_Dgv1()

    End Sub
    Private Sub Alter_GroupKalaPromotion_Add_Date()

        Try

            ' The connection is opened only if it is not already open, so a connection left open
            ' elsewhere is reused rather than opened twice.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' Each COL_LENGTH test returns NULL only when the column does not exist, so the batch
            ' can run on every load and adds each column at most once. ActiveDate is created NOT
            ' NULL with default 0, so existing rules become undated.
            Using cmd As New SqlClient.SqlCommand("IF COL_LENGTH('GroupKalaPromotion','ActiveDate') IS NULL Begin ALTER TABLE GroupKalaPromotion Add ActiveDate bit Not null DEFAULT (0) End;
                                         IF COL_LENGTH('GroupKalaPromotion','Date1') IS NULL Begin ALTER TABLE GroupKalaPromotion Add Date1 nvarchar(50) End;
                                         IF COL_LENGTH('GroupKalaPromotion','Date2') IS NULL Begin ALTER TABLE GroupKalaPromotion Add Date2 nvarchar(50) End;", ConectionBank)
                cmd.ExecuteNonQuery()

            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try

    End Sub

    Private Sub Btn_new_Click(sender As Object, e As EventArgs) Handles Btn_new.Click
        Try
            ' An empty EDIT text opens the dialog in add mode; Btn_Edit_Click sets it to "EDIT"
            ' instead.
            Using FRM3 As New Frm_AddGKPromotion
                FRM3.EDIT.Text = ""
                FRM3.ShowDialog()
            End Using
            Fill_Dgv()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "Btn_new_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Loads every rule joined to the names of both of its groups, sorted by the second group's
    ''' name. Rows whose group ids have no match in Define_OneGroup or Define_TwoGroup are dropped
    ''' by the inner join.
    ''' </summary>
    Private Sub Fill_Dgv()
        Try
            Dim dt As New DataTable
            dt.Clear()

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            ' The decimal point in Discount is shown as '/' for display. The Date columns fall
            ' back to '' and ActiveDate to 0, so rows written before those columns existed still
            ' bind without nulls.
            Using command As New SqlClient.SqlCommand("SELECT Define_OneGroup.NamOne AS name_GroupOne " &
                                                       ",Define_TwoGroup.NamTwo AS Name_groupTwo " &
                                                       ",Id_GroupTwo " &
                                                       ",Id_GroupOne " &
                                                       ",S_range " &
                                                       ",E_range " &
                                                       ",Discount = REPLACE(Discount, '.', '/') " &
                                                       ",Active " &
                                                       ",Date1=isnull(GroupKalaPromotion.Date1,'')" &
                                                       ",Date2=isnull(GroupKalaPromotion.Date2,'')" &
                                                       ",ActiveDate = isnull(GroupKalaPromotion.ActiveDate,0) " &
                                                       "FROM GroupKalaPromotion " &
                                                       ",Define_OneGroup " &
                                                       ",Define_TwoGroup " &
                                                       "WHERE GroupKalaPromotion.Id_GroupOne = Define_OneGroup.Id " &
                                                       "AND GroupKalaPromotion.Id_GroupTwo = Define_TwoGroup.Id " &
                                                       "ORDER BY Name_groupTwo", ConectionBank)
                dt.Load(command.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' Setting the DataSource after the connection is closed is fine, because
            ' DataTable.Load has already read every row.
            DGV.DataSource = dt
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "Fill_Dgv")
        End Try
    End Sub
    ''' <summary>
    ''' Lists each excluded item with its own name and the names of the two groups it belongs to.
    ''' The join goes through Define_Kala.IdCodeOne and IdCodeTwo, so an excluded id missing from
    ''' Define_Kala does not appear.
    ''' </summary>
    Private Sub Fill_Dgv1()
        Try
            Dim dt As New DataTable

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Using Command As New SqlClient.SqlCommand("SELECT  Define_Kala.Id AS Id_Kala ,Define_Kala.Nam As Name_kala ,Define_OneGroup.NamOne AS Name_groupOne,Define_TwoGroup.NamTwo  As Name_grouptwo " &
                                                      "FROM ExcludeGKP,Define_Kala,Define_OneGroup,Define_TwoGroup " &
                                                      "Where ExcludeGKP.Id_Kala=Define_Kala.Id And Define_Kala.IdCodeOne=Define_OneGroup.Id And Define_TwoGroup.Id=Define_Kala.IdCodeTwo", ConectionBank)
                dt.Load(Command.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            DGV1.DataSource = dt
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "Fill_Dgv1")
        End Try
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Try

            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("ردیفی جهت حذف انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' MessageBox.Show returns a DialogResult, which is stored here as a string and
            ' compared with vbYes. This works because VB converts both values to numbers for the
            ' comparison.
            Dim msg As String = MessageBox.Show("آیا مي خواهيد تخفیف جاري حذف شود؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = vbYes Then
                ' The row is identified by the two group ids, its range bounds, and its date
                ' settings; the delete statement matches on all of these.
                If DeleteTakhfif(DGV.Item("Cln_idGroupOne", DGV.CurrentRow.Index).Value, DGV.Item("Cln_IdGroupTwo", DGV.CurrentRow.Index).Value, DGV.Item("Cln_az", DGV.CurrentRow.Index).Value,
                        DGV.Item("Cln_ta", DGV.CurrentRow.Index).Value, DGV.Item("ClnActiveDate", DGV.CurrentRow.Index).Value, DGV.Item("ClnDate1", DGV.CurrentRow.Index).Value, DGV.Item("ClnDate2", DGV.CurrentRow.Index).Value) Then
                    Fill_Dgv()
                End If
            End If

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "Btn_Delete_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the delete key from the arguments and returns True only if the command ran. A
    ''' statement that matches no rows still returns True.
    ''' </summary>
    Private Function DeleteTakhfif(ByVal IdoneGroup As Long, ByVal IdtwoGroup As Long, ByVal az As Decimal, ByVal ta As Decimal, ByVal ActiveDate As Boolean, ByVal Date1 As String, ByVal Date2 As String) As Boolean
        Try

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            ' The date condition is added only for date-bound rules. For example, if ActiveDate is
            ' False, every undated rule with the same group pair and range is deleted, whatever
            ' Date1 and Date2 hold. If it is True, only the rule with exactly those two date
            ' strings is deleted.
            Using command As New SqlClient.SqlCommand("DELETE FROM GroupKalaPromotion WHERE Id_GroupOne=@IdoneGroup and Id_GroupTwo=@IdtwoGroup  and s_range=@az And E_range=@ta And ActiveDate=@ActiveDate " & If(ActiveDate = True, " And Date1=@Date1 And Date2=@Date2", ""), ConectionBank)
                command.Parameters.AddWithValue("@IdoneGroup", SqlDbType.BigInt).Value = IdoneGroup
                command.Parameters.AddWithValue("@IdtwoGroup", SqlDbType.BigInt).Value = IdtwoGroup
                command.Parameters.AddWithValue("@az", SqlDbType.Decimal).Value = az
                command.Parameters.AddWithValue("@ta", SqlDbType.Decimal).Value = ta
                command.Parameters.AddWithValue("@ActiveDate", SqlDbType.Bit).Value = ActiveDate

                If ActiveDate = True Then
                    command.Parameters.AddWithValue("@Date1", SqlDbType.NVarChar).Value = Date1
                    command.Parameters.AddWithValue("@Date2", SqlDbType.NVarChar).Value = Date2
                End If

                command.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "DeleteTakhfif")
            Return False
        End Try
    End Function
    Private Sub Btn_Edit_Click(sender As Object, e As EventArgs) Handles Btn_Edit.Click
        Try

            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("ردیفی جهت ویرایش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Query As String = ""
            ' The cell value is used directly as a Boolean condition. Fill_Dgv turns nulls into 0,
            ' so the cell always holds a value.
            If DGV.Item("ClnActiveDate", DGV.CurrentRow.Index).Value Then
                Query = " And Date1=@Date1 And Date2=@Date2"
            End If

            Dim dt As New DataTable
            ' All range rows that share this group pair, the same ActiveDate value, and the same
            ' dates when date-bound are loaded. The edit dialog therefore shows every range tier
            ' of the rule, not only the selected row. ActiveDate is written into the SQL as a
            ' literal 1 or 0.
            Using da As New SqlDataAdapter("SELECT S_range,E_range,Discount=REPLACE(Discount, '.', '/'),ActiveDate,isnull(Date1,'') As Date1,isnull(Date2,'') As Date2 FROM GroupKalaPromotion where Id_GroupOne=@IdOne and Id_Grouptwo= @IdTwo And ActiveDate=" & If(DGV.Item("ClnActiveDate", DGV.CurrentRow.Index).Value = True, "1", "0") & Query, DataSource)
                da.SelectCommand.Parameters.AddWithValue("@IdOne", DGV.Item("Cln_idGroupOne", DGV.CurrentRow.Index).Value)
                da.SelectCommand.Parameters.AddWithValue("@IdTwo", DGV.Item("Cln_IdGroupTwo", DGV.CurrentRow.Index).Value)
                ' The @Date1 and @Date2 parameters are added only when the SQL text contains them,
                ' so parameters and placeholders always match.
                If Query <> "" Then
                    da.SelectCommand.Parameters.AddWithValue("@Date1", CStr(DGV.Item("ClnDate1", DGV.CurrentRow.Index).Value))
                    da.SelectCommand.Parameters.AddWithValue("@Date2", CStr(DGV.Item("ClnDate2", DGV.CurrentRow.Index).Value))
                End If
                da.Fill(dt)
            End Using

            Using FRM As New Frm_AddGKPromotion
                FRM.TxtNameGroup.Text = DGV.Item("Cln_nameGroup", DGV.CurrentRow.Index).Value.ToString
                ' Parsing the ids through ToString and CLng throws if a cell is empty, and the
                ' Catch then reports the error.
                FRM._Idone = CLng(DGV.Item("Cln_idGroupOne", DGV.CurrentRow.Index).Value.ToString)
                FRM._IdTwo = CLng(DGV.Item("Cln_IdGroupTwo", DGV.CurrentRow.Index).Value.ToString)
                FRM.Chk_Active.Checked = DGV.Item("Cln_Active", DGV.CurrentRow.Index).Value
                FRM._ActivDate = DGV.Item("ClnActiveDate", DGV.CurrentRow.Index).Value
                FRM._Date1 = DGV.Item("ClnDate1", DGV.CurrentRow.Index).Value
                FRM._Date2 = DGV.Item("ClnDate2", DGV.CurrentRow.Index).Value

                ' Each loaded tier becomes one row in the dialog grid, in the order range start,
                ' range end, discount. The discount keeps the '/' form produced by the query.
                For Each row As DataRow In dt.Rows
                    FRM.DGV.Rows.Add(row("S_range"), row("E_range"), row("Discount"))
                Next
                FRM.EDIT.Text = "EDIT"
                FRM.ShowDialog()
            End Using

            Fill_Dgv()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "Btn_Edit_Click")
        End Try
    End Sub

    Private Sub Btn_New2_Click(sender As Object, e As EventArgs) Handles Btn_New2.Click
        Try
            ' Kala_Anbar_List is expected to set the shared IdKala when an item is chosen. After
            ' the dialog closes, only a value above zero is processed.
            Using FRM1 As New Kala_Anbar_List
                FRM1.ShowDialog()
                FRM1.Dispose()
            End Using


            If IdKala > 0 Then
                ' The existing check stops the same item from being inserted twice; the message
                ' tells the user it is already excluded.
                If ExcluseGroupDiscount(IdKala) = True Then
                    MessageBox.Show("کالای مورد نظر قبلا در لیست کالاهایی که شامل تخفیف گروه کالایی نمی شوند ثبت شده است.")
                    Exit Sub
                Else
                    ' The return value is not checked. If the insert fails, GetError has already
                    ' reported it, and the list is reloaded anyway.
                    SaveNOGroupKalaDiscount(IdKala)
                    Fill_Dgv1()
                End If
            End If

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "Btn_New2_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one exclusion row and returns False if the insert throws. Clearing the parameters
    ''' inside the Using block has no effect on later calls, since the command is disposed right
    ''' after.
    ''' </summary>
    Private Function SaveNOGroupKalaDiscount(ByVal idkala As Long) As Boolean
        Try

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using command As New SqlClient.SqlCommand("INSERT INTO ExcludeGKP(Id_Kala) VALUES (@Id_Kala)", ConectionBank)
                command.Parameters.AddWithValue("@Id_Kala", SqlDbType.BigInt).Value = idkala
                command.ExecuteNonQuery()
                command.Parameters.Clear()
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion",
                     "SaveNOGroupKalaDiscount")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes every exclusion row for the item id, so any duplicates are removed together.
    ''' </summary>
    Private Function DeleteExcludeGroupDiscount(ByVal idkala As Long) As Boolean
        Try

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using command As New SqlClient.SqlCommand("DELETE FROM ExcludeGKP WHERE Id_kala=@idkala", ConectionBank)
                command.Parameters.AddWithValue("@idkala", SqlDbType.BigInt).Value = idkala
                command.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "DeleteExcludeGroupDiscount")
            Return False
        End Try
    End Function


    Private Sub Btn_del2_Click(sender As Object, e As EventArgs) Handles Btn_del2.Click
        Try

            ' The row count guard avoids reading CurrentRow on an empty grid. There is no
            ' confirmation prompt, unlike Btn_Delete_Click.
            If DGV1.Rows.Count > 0 Then
                If DeleteExcludeGroupDiscount(DGV1.Item("Cln_idKala", DGV1.CurrentRow.Index).Value) Then
                    Fill_Dgv1()
                End If
            End If

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_GroupKalaPromotion", "Btn_del2_Click")
        End Try
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' The brush uses the header text colour so the numbers match the header style. The Using
        ' block disposes the brush after each paint.
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The label is drawn at a fixed point 40 pixels from the grid's right edge, which
            ' suits a right-to-left layout. It is redrawn on every row paint.
            e.Graphics.DrawString("رديف", Me.DGV.DefaultCellStyle.Font, b,
                                  DGV.Size.Width - 40, 6)
            ' Row numbers are 1-based and placed at the same right-hand offset on each row's own
            ' top edge. For example, RowIndex 0 draws "1" at y = RowBounds.Y.
            e.Graphics.DrawString(CStr(e.RowIndex + 1), Me.DGV.DefaultCellStyle.Font,
                                  b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' Draws the same label and 1-based row numbering for DGV1, measured from DGV1's own width.
    ''' </summary>
    Private Sub DGVLevel_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", Me.DGV1.DefaultCellStyle.Font, b,
                                  DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), Me.DGV1.DefaultCellStyle.Font,
                                  b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

End Class
