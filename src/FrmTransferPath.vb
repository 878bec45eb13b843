' Moves a chosen set of Define_People rows from one location to another. The form has two mirrored
' cascades: side 1 is the source and side 2 is the target. On each side, choosing an Ostan loads
' the city list, choosing a city loads the part list, and choosing a part loads the grid of
' people. The FirstLoad flag blocks every dependent query until Load has bound both Ostan lists.
' People are ticked in grid 1 by hand, through ChkAll1 or through the People_List dialog; BtnSave
' then collects their Id values, and ChangePath rewrites their IdOstan, IdCity and IdPart to side
' 2's selection before both grids reload.
Imports System.Data.SqlClient
Public Class FrmTransferPath
    ''' <summary>
    ''' Stays True while Load binds the Ostan lists, so the SelectedIndexChanged events that binding
    ''' raises reach FillCmbCity, FillCmbPart and FillDgv, which return at once until Load clears
    ''' the flag.
    ''' </summary>
    Dim FirstLoad As Boolean = True

#Region "Base"
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub FrmTransferPath_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FillCmbOstan(CmbOstan1)
            FillCmbOstan(CmbOstan2)
            ' FirstLoad is still True here, so the change events this raises do nothing, and both
            ' sides start with no city list until the user picks an Ostan.
            CmbOstan1.SelectedIndex = -1
            CmbOstan2.SelectedIndex = -1
            ' FillCmbOstan handles its own errors, so a failed query still reaches this line and
            ' the cascade is enabled with an empty Ostan list.
            FirstLoad = False
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "FrmTransferPath_Load")
        End Try
    End Sub
#End Region


#Region "Fill"
    Private Sub FillCmbOstan(Cmb As ComboBox)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("Select Code,NamO From Define_Ostan Order By NamO", DataSource)
                Da.Fill(Dt)
            End Using
            ' ValueMember and DisplayMember are set before DataSource so that the
            ' SelectedIndexChanged raised by binding already reports the Code column as
            ' SelectedValue rather than a DataRowView; the handlers pass that value on as an
            ' Integer.
            Cmb.ValueMember = "Code"
            Cmb.DisplayMember = "NamO"
            Cmb.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "FillCmbOstan")
        End Try
    End Sub

    Private Sub FillCmbCity(Cmb As ComboBox, IdOstan As Integer)
        Try
            ' Each call replaces the list with a fresh table, and binding a non-empty table raises
            ' CmbCity's own change event, which cascades into FillCmbPart. If the Ostan has no
            ' cities, SelectedValue stays Nothing and the cascade stops there.
            If FirstLoad = True Then Exit Sub
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("Select Code,NamCI From Define_City where IdOstan = @IdOstan order by NamCI", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdOstan", IdOstan)
                Da.Fill(Dt)
            End Using
            Cmb.ValueMember = "Code"
            Cmb.DisplayMember = "NamCI"
            Cmb.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "FillCmbCity")
        End Try
    End Sub

    Private Sub FillCmbPart(Cmb As ComboBox, IdOstan As Integer, IdCity As Integer)
        Try
            If FirstLoad = True Then Exit Sub
            Dim Dt As New DataTable
            ' Filters on both Ostan and city, since parts are selected by the pair; binding raises
            ' the part combo's change event, which loads the grid.
            Using Da As New SqlDataAdapter("Select Code,NamP From Define_Part Where IdOstan = @IdOstan And IdCity = @IdCity order by NamP", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdOstan", IdOstan)
                Da.SelectCommand.Parameters.AddWithValue("@IdCity", IdCity)
                Da.Fill(Dt)
            End Using
            Cmb.ValueMember = "Code"
            Cmb.DisplayMember = "NamP"
            Cmb.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "FillCmbCity")
        End Try
    End Sub

    Private Sub FillDgv(Dgv As DataGridView, IdOstan As Integer, IdCity As Integer, IdPart As Integer)
        Try
            If FirstLoad = True Then Exit Sub
            Dim Dt As New DataTable
            ' Replacing the grid's DataSource rebuilds its rows, so every ClnSelect tick is
            ' discarded on each reload.
            Using Da As New SqlDataAdapter("Select Id,Nam From Define_People Where IdOstan = @IdOstan And IdCity = @IdCity And IdPart = @IdPart order by Nam", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdOstan", IdOstan)
                Da.SelectCommand.Parameters.AddWithValue("@IdCity", IdCity)
                Da.SelectCommand.Parameters.AddWithValue("@IdPart", IdPart)
                Da.Fill(Dt)
            End Using
            Dgv.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "FrmTransferGroupP_Load")
        End Try
    End Sub
#End Region

#Region "Selected Index Change"
    Private Sub CmbOstan1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOstan1.SelectedIndexChanged
        Try
            ' Skipped while the list is cleared or empty; SelectedValue is converted implicitly to
            ' the Integer parameter.
            If CmbOstan1.SelectedValue IsNot Nothing Then
                FillCmbCity(CmbCity1, CmbOstan1.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "CmbCity1_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Target-side mirror of CmbOstan1_SelectedIndexChanged, filling CmbCity2.
    ''' </summary>
    Private Sub CmbOstan2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOstan2.SelectedIndexChanged
        Try
            If CmbOstan2.SelectedValue IsNot Nothing Then
                FillCmbCity(CmbCity2, CmbOstan2.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "CmbOstan2_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub CmbCity1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCity1.SelectedIndexChanged
        Try
            ' And evaluates both tests, which is harmless here because neither can throw; the
            ' Ostan must be set too, because the part query filters on it.
            If CmbOstan1.SelectedValue IsNot Nothing And CmbCity1.SelectedValue IsNot Nothing Then
                FillCmbPart(CmbPart1, CmbOstan1.SelectedValue, CmbCity1.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "CmbCity1_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Target-side mirror of CmbCity1_SelectedIndexChanged, filling CmbPart2.
    ''' </summary>
    Private Sub CmbCity2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCity2.SelectedIndexChanged
        Try
            If CmbOstan2.SelectedValue IsNot Nothing And CmbCity2.SelectedValue IsNot Nothing Then
                FillCmbPart(CmbPart2, CmbOstan2.SelectedValue, CmbCity2.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "CmbCity2_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub CmbPart1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPart1.SelectedIndexChanged
        Try
            ' All three levels must be set, because the people query filters on Ostan, city and
            ' part together.
            If CmbOstan1.SelectedValue IsNot Nothing And CmbCity1.SelectedValue IsNot Nothing And CmbPart1.SelectedValue IsNot Nothing Then
                FillDgv(DGV1, CmbOstan1.SelectedValue, CmbCity1.SelectedValue, CmbPart1.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "CmbPart1_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Target-side mirror, so DGV2 lists the people already in the chosen target part.
    ''' </summary>
    Private Sub CmbPart2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPart2.SelectedIndexChanged
        Try
            If CmbOstan2.SelectedValue IsNot Nothing And CmbCity2.SelectedValue IsNot Nothing And CmbPart2.SelectedValue IsNot Nothing Then
                FillDgv(DGV2, CmbOstan2.SelectedValue, CmbCity2.SelectedValue, CmbPart2.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "CmbPart2_SelectedIndexChanged")
        End Try
    End Sub
#End Region

#Region "Search"
    Private Sub BtnSearch1_Click(sender As Object, e As EventArgs) Handles BtnSearch1.Click
        Try
            ' An empty grid means no part is loaded, so the dialog is not opened at all.
            If Not DGV1.RowCount > 0 Then Exit Sub
            Using Frm As New CYVOVO.People_List
                Frm.Condition2 = "1"
                Frm.ShowDialog()

            End Using
            ' A non-empty Tmp_Namkala starts a scan for the row whose ClnId1 equals IdKala; the
            ' first match gets its name cell selected and the handler returns.
            If Tmp_Namkala <> "" Then
                ' With exactly one row the scan is skipped, so a one-row grid never changes its
                ' selection.
                If DGV1.RowCount > 1 Then
                    For i = 0 To DGV1.RowCount - 1 Step 1
                        If DGV1("ClnId1", i).Value = IdKala Then
                            DGV1("ClnName1", i).Selected = True
                            Exit Sub
                        End If
                    Next
                    ' Reached only when no row in the grid matched IdKala.
                    DGV1("ClnName1", 0).Selected = True
                    DGV1("ClnName1", 0).Selected = False
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "BtnSearch1_Click")
        End Try
    End Sub
    Private Sub BtnSelect1_Click(sender As Object, e As EventArgs) Handles BtnSelect1.Click
        Try
            ' The dialog is given the chosen Ostan, city and part names, so a source part must be
            ' chosen before it can open.
            If String.IsNullOrEmpty(CmbPart1.Text) Then
                MessageBox.Show("ابتدا مسیر مبدا را انتخاب فرمایید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not DGV1.RowCount > 0 Then Exit Sub
            Using Frm As New CYVOVO.People_List
                ' Unlike BtnSearch1, the dialog opens with ChkAll and the Cln_select column
                ' visible, so several people can be ticked at once.
                Frm.ChkAll.Visible = True
                Frm.OstanName = CmbOstan1.Text
                Frm.CityName = CmbCity1.Text
                Frm.PartName = CmbPart1.Text
                Frm.Condition2 = "1"
                Frm.DGV.Columns("Cln_select").Visible = True
                Frm.ShowDialog()

            End Using
            Try
                ' Every returned entry's IdKala is compared with every grid row, and matching rows
                ' get ClnSelect1 ticked; existing ticks are kept, so picks add to those made by
                ' hand.
                If AllSelectKala.Length > 0 Then
                    For i = 0 To DGV1.RowCount - 1 Step 1
                        For k = 0 To AllSelectKala.Length - 1 Step 1
                            If AllSelectKala(k).IdKala = DGV1("ClnId1", i).Value Then
                                DGV1("ClnSelect1", i).Value = True
                            End If
                        Next
                    Next
                    ' Emptying AllSelectKala stops the same picks from being applied again on the
                    ' next click.
                    Array.Resize(AllSelectKala, 0)
                End If
                DGV1.Focus()
            Catch ex As Exception
                ' Array.Resize on a Nothing array creates an empty one, so this also leaves
                ' AllSelectKala with a usable Length after the dialog returns none.
                Array.Resize(AllSelectKala, 0)
            End Try

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "BtnSelect1_Click")
        End Try
    End Sub

    Private Sub BtnSearch2_Click(sender As Object, e As EventArgs) Handles BtnSearch2.Click
        Try
            If Not DGV2.RowCount > 0 Then Exit Sub
            Using Frm As New CYVOVO.People_List
                Frm.Condition2 = "1"
                Frm.ShowDialog()

            End Using
            If Tmp_Namkala <> "" Then
                If DGV2.RowCount > 1 Then
                    For i = 0 To DGV2.RowCount - 1 Step 1
                        If DGV2("ClnId2", i).Value = IdKala Then
                            DGV2("ClnName2", i).Selected = True
                            Exit Sub
                        End If
                    Next
                    DGV2("ClnName2", 0).Selected = True
                    DGV2("ClnName2", 0).Selected = False
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "BtnSearch2_Click")
        End Try
    End Sub
#End Region

#Region "Row Post Paint"

    Private Sub ChkAll1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll1.CheckedChanged
        ' Applies the box's state to every row of grid 1, overwriting any individual ticks.
        For i = 0 To DGV1.RowCount - 1
            DGV1("ClnSelect1", i).Value = ChkAll1.Checked
        Next
    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using B1 = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            ' The label is drawn at a fixed y of 6 near the right edge each time a row is painted;
            ' beside each row the number RowIndex + 1 is drawn, so row 0 shows 1.
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, B1, DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV1.DefaultCellStyle.Font, B1, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using B1 = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            ' Same drawing as DGV1_RowPostPaint, applied to grid 2.
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, B1, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, B1, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub


#End Region

#Region "Save"
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' The checks run in order from the source Ostan to the target part, and each stops at
            ' the first missing choice with a message naming it.
            If CmbOstan1.SelectedValue Is Nothing Then
                MessageBox.Show("استان مبدا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If CmbCity1.SelectedValue Is Nothing Then
                MessageBox.Show("شهرستان مبدا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If CmbPart1.SelectedValue Is Nothing Then
                MessageBox.Show("مسیر مبدا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If CmbOstan2.SelectedValue Is Nothing Then
                MessageBox.Show("استان مقصد انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If CmbCity2.SelectedValue Is Nothing Then
                MessageBox.Show("شهرستان مقصد انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If CmbPart2.SelectedValue Is Nothing Then
                MessageBox.Show("مسیر مقصد انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(CmbPart1.Text) Then
                MessageBox.Show("مسیر مبدا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(CmbPart2.Text) Then
                MessageBox.Show("مسیر مقصد انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Only the part codes are compared; for example, source part 7 and target part 7 are
            ' rejected even when the Ostan or city differ.
            If CInt(CmbPart1.SelectedValue) = CInt(CmbPart2.SelectedValue) Then
                MessageBox.Show("مسیر مبدا و مقصد نمی تواند یکسان باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' AllId is built with a leading comma; for example, ticked Ids 12 and 15 give
            ' ",12,15", which reaches ChangePath as "12,15" once the first character is removed.
            Dim AllId = ""
            Dim Count = 0
            For Each R As DataGridViewRow In DGV1.Rows
                ' A cell that was never ticked holds Nothing, and Nothing = True evaluates to
                ' False, so that row is skipped.
                If R.Cells("ClnSelect1").Value = True Then
                    AllId &= "," & R.Cells("ClnId1").Value
                    Count += 1
                End If
            Next
            If String.IsNullOrEmpty(AllId) Or Count = 0 Then
                MessageBox.Show("طرف حسابی جهت تغییر مسیر انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The question shows Count and both part names; any answer other than Yes leaves the
            ' data untouched.
            If MessageBox.Show("مسیر (" & Count & ") طرف حساب انتخابی از مسیر " & CmbPart1.Text & " به مسیر " & CmbPart2.Text & " تغییر داده می شود, برای ادامه مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

            ' The form is disabled during the update and re-enabled on both the normal path and
            ' the exception path, so it is not left locked.
            Me.Enabled = False
            If ChangePath(AllId.Remove(0, 1), CmbOstan2.SelectedValue, CmbCity2.SelectedValue, CmbPart2.SelectedValue) Then
                ' On success, both part handlers are called directly to reload the grids, so moved
                ' people leave grid 1 and appear in grid 2; passing Nothing works because neither
                ' handler reads its arguments.
                CmbPart1_SelectedIndexChanged(Nothing, Nothing)
                CmbPart2_SelectedIndexChanged(Nothing, Nothing)
            End If
            Me.Enabled = True

        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True after the update and the log entry, or False after reporting an error; BtnSave
    ''' uses the result to decide whether to reload the grids.
    ''' </summary>
    Private Function ChangePath(IdPeople As String, IdOstan As Integer, IdCity As Integer, IdPart As Integer)
        Try
            Dim SafeIds As New List(Of String)
            ' Each comma-separated token is parsed as a Long and written back with the invariant
            ' culture, and tokens that fail to parse are dropped, so only plain integers enter the
            ' IN list; for example, "12, 15,x" becomes 12,15.
            For Each Item In IdPeople.Split(","c)
                Dim Value As Long
                If Long.TryParse(Item.Trim(), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, Value) Then
                    SafeIds.Add(Value.ToString(Globalization.CultureInfo.InvariantCulture))
                End If
            Next
            ' The shared ConectionBank is opened only when it is closed, and it is closed again
            ' after the command and in the catch block, so each call leaves it closed.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Cmd As New SqlClient.SqlCommand("Update Define_People Set IdOstan=@IdOstan,IdCity=@IdCity,IdPart=@IdPart Where Define_People.Id in(" & String.Join(",", SafeIds) & ")", ConectionBank)
                ' The three parameters carry the target Ostan, city and part from side 2, so one
                ' statement moves every listed person.
                Cmd.Parameters.AddWithValue("@IdOstan", SqlDbType.BigInt).Value = IdOstan
                Cmd.Parameters.AddWithValue("@IdCity", SqlDbType.BigInt).Value = IdCity
                Cmd.Parameters.AddWithValue("@IdPart", SqlDbType.BigInt).Value = IdPart

                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' The log entry is written only after ExecuteNonQuery succeeds, and it names the
            ' source and target parts by their combo box text.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), "تغییر گروهی مسیر مشتریان", "ویرایش", "تغییر گروهی طرف حساب های مسیر " & CmbPart1.Text & " به " & CmbPart2.Text & " ", "")
            Return True
        Catch ex As Exception
            ' Closing here keeps a failed update from leaving the connection open for the next
            ' call.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferPath", "ChangePath")
            Return False
        End Try
    End Function
#End Region

End Class
