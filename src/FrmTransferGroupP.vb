' Moves selected people from one group to another. On load, both group combo boxes are filled from
' Define_Group_P. Picking a group in either combo box loads that group's members into the grid
' beside it. Only the source grid DGV1 has a checkbox column, which the user ticks by hand,
' through ChkAll1 or through the People_List dialog. BtnSave checks the choices, then ChangeGroupP
' updates IdGroup for the ticked ids in a single UPDATE on the shared ConectionBank. After that,
' both grids are reloaded.
Imports System.Data.SqlClient
Public Class FrmTransferGroupP
    ''' <summary>
    ''' Stays True until Load has bound and cleared both combo boxes. Until then FillDgv returns at
    ''' once, so the SelectedIndexChanged events raised during binding run no grid queries.
    ''' </summary>
    Dim FirstLoad As Boolean = True
    Private Sub FrmTransferGroupP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FillCmbGroup(CmbGrpupP1)
            FillCmbGroup(CmbGrpupP2)
            ' These are set before FirstLoad becomes False, so clearing the selection leaves both
            ' grids empty instead of loading the first group.
            CmbGrpupP1.SelectedIndex = -1
            CmbGrpupP2.SelectedIndex = -1
            FirstLoad = False
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "FrmTransferGroupP_Load")
        End Try
    End Sub
    Private Sub FillCmbGroup(ByVal Cmb As ComboBox)
        Try
            Dim Tbl As New DataTable

            Using Da As New SqlDataAdapter("Select Id,nam From Define_Group_P order by nam", DataSource)
                Da.Fill(Tbl)
            End Using
            ' ValueMember is set before DataSource, so SelectedValue gives the group Id rather
            ' than the DataRowView. Items are sorted by nam.
            Cmb.ValueMember = "Id"
            Cmb.DisplayMember = "nam"
            Cmb.DataSource = Tbl
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "FrmTransferGroupP_Load")
        End Try
    End Sub
    ''' <summary>
    ''' IdGroupP comes from a combo box's SelectedValue. The grid's DataSource is replaced with a
    ''' new table on each call, which drops any ticks made earlier.
    ''' </summary>
    Private Sub FillDgv(ByVal Dgv As DataGridView, ByVal IdGroupP As Integer)
        Try
            If FirstLoad = True Then Exit Sub
            Dim Tbl As New DataTable

            Using Da As New SqlDataAdapter("Select Id,nam From Define_People Where IdGroup=@IdGroup order by Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdGroup", IdGroupP)
                Da.Fill(Tbl)
            End Using
            Dgv.DataSource = Tbl
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "FrmTransferGroupP_Load")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub CmbGrpupP1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGrpupP1.SelectedIndexChanged
        Try
            ' SelectedValue is Nothing while no item is selected, for example after SelectedIndex
            ' is set to -1, so no query is run.
            If CmbGrpupP1.SelectedValue IsNot Nothing Then
                FillDgv(DGV1, CmbGrpupP1.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "CmbGrpupP1_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub CmbGrpupP2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGrpupP2.SelectedIndexChanged
        Try
            If CmbGrpupP2.SelectedValue IsNot Nothing Then
                FillDgv(DGV2, CmbGrpupP2.SelectedValue)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "CmbGrpupP2_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub BtnSearch1_Click(sender As Object, e As EventArgs) Handles BtnSearch1.Click
        Try
            ' Runs only when the grid has rows. After the People_List dialog closes, the global
            ' Tmp_Namkala and IdKala are read. The grid row whose ClnId1 equals IdKala gets its
            ' name cell selected.
            If DGV1.RowCount > 0 Then
                Using Frm As New People_List
                    Frm.Condition2 = "1"
                    Frm.ShowDialog()
                End Using
                If Tmp_Namkala <> "" Then
                    ' The search is skipped when the grid holds only one row.
                    If DGV1.RowCount > 1 Then
                        For I = 0 To DGV1.RowCount - 1
                            If DGV1("ClnId1", I).Value = IdKala Then
                                Dim Index As Integer = I
                                DGV1("ClnName1", Index).Selected = True
                                Exit Sub
                            End If
                        Next
                        DGV1("ClnName1", 0).Selected = True
                        DGV1("ClnName1", 0).Selected = False
                    End If
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "BtnSearch1_Click")
        End Try
    End Sub

    Private Sub BtnSearch2_Click(sender As Object, e As EventArgs) Handles BtnSearch2.Click
        Try
            ' Does the same as BtnSearch1_Click, but for the destination grid, matching IdKala
            ' against ClnId2.
            If DGV2.RowCount > 0 Then
                Using Frm As New People_List
                    Frm.Condition2 = "1"
                    Frm.ShowDialog()
                End Using
                If Tmp_Namkala <> "" Then
                    If DGV2.RowCount > 1 Then
                        For I = 0 To DGV2.RowCount - 1
                            If DGV2("ClnId2", I).Value = IdKala Then
                                Dim Index As Integer = I
                                DGV2("ClnName2", Index).Selected = True
                                Exit Sub
                            End If
                        Next
                        DGV2("ClnName2", 0).Selected = True
                        DGV2("ClnName2", 0).Selected = False
                    End If
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "BtnSearch2_Click")
        End Try
    End Sub

    Private Sub BtnSelect1_Click(sender As Object, e As EventArgs) Handles BtnSelect1.Click
        Try
                ' The source group must be chosen before the picker opens, because its Text is
                ' passed to People_List as GroupName.
                If String.IsNullOrEmpty(CmbGrpupP1.Text) Then
                    MessageBox.Show("ابتدا گروه ویژه مبدا را انتخاب فرمایید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If DGV1.RowCount > 0 Then
                    Using Frm As New People_List
                        ' Opens the picker with its own select-all box and checkbox column
                        ' showing, so the user can mark several people at once.
                        Frm.ChkAll.Visible = True
                        Frm.GroupName = CmbGrpupP1.Text
                        Frm.Condition2 = "1"
                        Frm.DGV.Columns("Cln_select").Visible = True
                        Frm.ShowDialog()
                    End Using
                    Try
                        ' Reads the global AllSelectKala after the dialog closes. Each grid row
                        ' whose ClnId1 equals an IdKala in the array is ticked. This is a rows ×
                        ' selections loop, and rows with no match keep their current tick.
                        If AllSelectKala.Length > 0 Then
                            For J = 0 To DGV1.RowCount - 1
                                For I = 0 To AllSelectKala.Length - 1
                                    If AllSelectKala(I).IdKala = DGV1("ClnId1", J).Value Then DGV1("ClnSelect1", J).Value = True
                                Next
                            Next
                            ' Emptying the array stops a later call from applying stale picks. The
                            ' inner Catch empties it too, and reports nothing; for example, if the
                            ' array is Nothing, reading Length throws and lands there.
                            ReDim AllSelectKala(-1)
                        End If
                        DGV1.Focus()
                    Catch ex As Exception
                        ReDim AllSelectKala(-1)
                    End Try
                End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "BtnSelect1_Click")
        End Try
    End Sub

    Private Sub ChkAll1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll1.CheckedChanged
        ' Sets every row of the source grid to the box's state, replacing any single ticks.
        For i As Integer = 0 To DGV1.RowCount - 1
            DGV1("ClnSelect1", i).Value = ChkAll1.Checked
        Next
    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        ' Paints a caption near the right edge of the grid at y = 6. Each row also gets its
        ' 1-based number (RowIndex 0 shows 1) drawn 40 pixels from the right, at the row's top.
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV1.DefaultCellStyle.Font,
            b, e.RowBounds.Location.X + DGV1.Size.Width - 40,
            e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub DGV2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font,
            b, e.RowBounds.Location.X + DGV2.Size.Width - 40,
            e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Both the SelectedValue and the Text of each combo box are checked, so a value with
            ' no visible text is rejected too.
            If CmbGrpupP1.SelectedValue Is Nothing Then
                MessageBox.Show("گروه ویژه مبدا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(CmbGrpupP1.Text) Then
                MessageBox.Show("گروه ویژه مبدا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If CmbGrpupP2.SelectedValue Is Nothing Then
                MessageBox.Show("گروه ویژه مقصد انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(CmbGrpupP2.Text) Then
                MessageBox.Show("گروه ویژه مقصد انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Ids are compared as integers. Moving people into the group they are already in is
            ' refused before anything else is done.
            If CInt(CmbGrpupP1.SelectedValue) = CInt(CmbGrpupP2.SelectedValue) Then
                MessageBox.Show("گروه ویژه مبدا و مقصد نمی تواند یکسان باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim ListIdPeople As String = ""
            Dim CountSelect As Integer = 0
            ' Builds a list with a leading comma, for example ids 12 and 7 become ",12,7".
            ' CountSelect is the number of ticked rows shown in the confirmation message.
            For Each Row As DataGridViewRow In DGV1.Rows
                If Row.Cells("ClnSelect1").Value = True Then
                    ListIdPeople &= "," & Row.Cells("ClnId1").Value
                    CountSelect += 1
                End If
            Next
            If String.IsNullOrEmpty(ListIdPeople) Or CountSelect = 0 Then
                MessageBox.Show("طرف حسابی جهت تغییر گروه ویژه انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("گروه ویژه (" & CountSelect & ") طرف حساب انتخابی از گروه ویژه (" & CmbGrpupP1.Text & ") به گروه ویژه (" & CmbGrpupP2.Text & ") تغییر داده می شود, برای ادامه مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The form is disabled while the update runs. The outer Catch enables it again if
                ' an exception gets past ChangeGroupP.
                Me.Enabled = False
                ' Remove(0, 1) drops the leading comma, so ",12,7" becomes "12,7".
                If ChangeGroupP(ListIdPeople.Remove(0, 1), CmbGrpupP2.SelectedValue) Then
                    ' The handlers are called directly, not through events, to reload both grids.
                    ' The moved people then leave the source grid and appear in the destination
                    ' grid. When ChangeGroupP returns False, the grids keep their current
                    ' contents.
                    CmbGrpupP1_SelectedIndexChanged(Nothing, Nothing)
                    CmbGrpupP2_SelectedIndexChanged(Nothing, Nothing)
                End If
                Me.Enabled = True
            End If
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True or False boxed as Object. BtnSave tests the result in an If condition.
    ''' </summary>
    Private Function ChangeGroupP(ByVal IdPeople As String, ByVal IdGroupP As Integer) As Object
        Try
            ' Each id is parsed with CLng and rebuilt from the number, so the IN list holds only
            ' numeric text. A part that is empty or not numeric throws, and the Catch returns
            ' False before any database work.
            Dim SafeIds As String = String.Join(",", IdPeople.Split(","c).Select(Function(x) CLng(x).ToString()))
            ' ConectionBank is a shared connection. It is opened only if closed, and closed again
            ' here and in the Catch, so it is not left open after this call.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' An IN list cannot be passed as one SQL parameter, so the checked ids are placed into
            ' the text. The target group goes in as @IdGroup.
            Using CmdCh As New SqlCommand("Update Define_People Set IdGroup=@IdGroup Where Define_People.Id in(" & SafeIds & ")", ConectionBank)
                CmdCh.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = IdGroupP
                CmdCh.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Logged only after the UPDATE succeeds. The message uses both combo box texts, so it
            ' names the source and destination groups as they are currently selected.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تغییر گروهی گروه ویژه مشتریان", "ویرایش", "تغییر گروهی طرف حساب های گروه ویژه " & CmbGrpupP1.Text & " به " & CmbGrpupP2.Text & " ", "")
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferGroupP", "ChangeGroupP")
            Return False
        End Try
    End Function
End Class
