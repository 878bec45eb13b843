' Shows per-item commission rate rows, joined with each item's name and its two-level group names,
' in a grid, and lets the user add, edit, delete, print and locate them. On load a permission
' string is checked first. RefreshBank then refills the shared dataset from the query in str and
' binds its first table to the grid, and SetButton disables actions by permission digits and by
' AllowEdit. Add and edit open a modal dialog and reload afterwards, and delete removes the
' current row by Id and reloads. F2 to F6 call the matching button handler only while that button
' is enabled, F7 reloads and Escape closes.
Imports System.Data.SqlClient

Public Class FrmDefine_SellPowerCraft

    Dim ds As New DataSet
    ''' <summary>
    ''' Every join is an inner join, so a commission row whose item or either group row has no match
    ''' is left out of the grid.
    ''' </summary>
    Dim str As String = "select Define_Porsant.Id , Define_Porsant.IdKala , Define_Kala.Nam , Define_Porsant.RateSmall ," & _
                        " Define_Porsant.RateBig , Define_Porsant.RateCons , Define_Porsant.RateLevel_4 , Define_Porsant.RateLevel_5,define_porsant.RateExtra ,define_porsant.Rate_lineporsant, " & _
                        "Define_Porsant.[Desc] , Define_OneGroup.NamOne + '-' +Define_TwoGroup.NamTwo as GroupName , Define_OneGroup.IdCodeOne " & _
                        "from Define_Porsant inner join Define_Kala on Define_Kala.Id=Define_Porsant.Idkala inner join Define_OneGroup on " & _
                        "Define_OneGroup.Id=Define_Kala.IdCodeOne inner join Define_TwoGroup on " & _
                        "Define_TwoGroup.Id=Define_Kala.IdCodeTwo"
    ''' <summary>
    ''' A new adapter is created on every refresh, and the previous one is disposed first.
    ''' </summary>
    Dim dta As New SqlDataAdapter
    Dim dt As New DataTable

    ''' <summary>
    ''' Add mode sets EDIT to 0 and passes no Id, unlike BtnEdit_Click. The grid is reloaded after
    ''' the dialog closes whatever its result, and also after an error.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            Using aed As New AddEdit_SellPowerCraft
                aed.EDIT = 0
                aed.ShowDialog()
            End Using
            Call RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_SellPowerCraft", "BtnNew_Click")
            Call RefreshBank()
        End Try
    End Sub

    Private Sub FrmDefine_SellPowerCraft_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call GetKey(e)
    End Sub
    ''' <summary>
    ''' Function keys call handlers with Nothing for sender and e, which works because none of those
    ''' handlers reads them. The Enabled checks make the keys obey the same limits SetButton puts on
    ''' the buttons. F1 does nothing, and F7 reloads with no permission check.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BtnNew_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BtnEdit_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnDell.Enabled = True Then
                BtnDell_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            If BtnSerch.Enabled = True Then
                BtnSerch_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnPrint.Enabled = True Then
                BtnPrint_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F7 Then
            Call RefreshBank()
        End If

    End Sub
    ''' <summary>
    ''' An access string of "-1" skips every permission check and opens the form with all actions.
    ''' An empty string closes the form.
    ''' </summary>
    Private Sub FrmDefine_SellPowerCraft_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Access_Form = Get_Access_Form("F251")
        If Not Access_Form = "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call Me.Close()
                Exit Sub
            Else
                ' Close does not leave this handler, so Exit Sub skips RefreshBank and SetButton
                ' below. Any of the first three digits being 0 closes it;
                ' non-digit text there makes CDbl throw, and this handler has no catch.
                If CDbl(Access_Form.Substring(0, 1)) = 0 Or CDbl(Access_Form.Substring(1, 1)) = 0 Or CDbl(Access_Form.Substring(2, 1)) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' Loading happens only after the permission checks pass, and SetButton runs after the grid
        ' is bound.
        Call DGV.Focus()
        Call RefreshBank()
        SetButton()
    End Sub
    ''' <summary>
    ''' The access string is read again, and its first five characters act as flags. If the first is
    ''' 0, New, Edit, Delete and Print are all disabled. Otherwise characters two to five each
    ''' govern New, Edit, Delete and Print in that order, so "11101" disables only Delete. A string
    ''' shorter than five characters makes Substring throw, and the catch closes the form. Buttons
    ''' are only ever disabled here, never enabled again, and the search button is not affected.
    ''' </summary>
    Private Sub SetButton()
        Try

            Access_Form = Get_Access_Form("F251")
            If Not Access_Form = "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then

                    BtnNew.Enabled = False

                    BtnEdit.Enabled = False

                    BtnDell.Enabled = False

                    BtnPrint.Enabled = False
                Else
                    If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                        BtnNew.Enabled = False

                        BtnEdit.Enabled = False

                        BtnDell.Enabled = False

                        BtnPrint.Enabled = False
                    Else
                        If CDbl(Access_Form.Substring(1, 1)) = 0 Then
                            BtnNew.Enabled = False
                        End If

                        If CDbl(Access_Form.Substring(2, 1)) = 0 Then
                            BtnEdit.Enabled = False
                        End If

                        If CDbl(Access_Form.Substring(3, 1)) = 0 Then
                            BtnDell.Enabled = False
                        End If

                        If CDbl(Access_Form.Substring(4, 1)) = 0 Then
                            BtnPrint.Enabled = False
                        End If
                    End If
                End If
            End If
            ' A negative AllowEdit closes the form. A value of 1 disables the four action buttons
            ' even when the access string allows them.
            If AllowEdit < 0 Then
                MessageBox.Show("وضعیت دوره مالی نا مشخص است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call Me.Close()
            ElseIf AllowEdit = 1 Then
                BtnNew.Enabled = False
                BtnEdit.Enabled = False
                BtnDell.Enabled = False
                BtnPrint.Enabled = False
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineSabadDiscount", "SetButton")
            Call Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' ds.Clear empties the rows but keeps the table, so Fill reloads ds.Tables(0) and the grid
    ''' shows fresh data after each add, edit or delete. Any failure closes the connection if it is
    ''' open, reports the error and closes the form.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            Call ds.Clear()

            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            If dta IsNot Nothing Then
                dta.Dispose()
            End If

            dta = New SqlDataAdapter(str, DataSource)
            dta.Fill(ds)
            ' dv and the grid's DataSource point to the same default view of the loaded table.
            dv = ds.Tables(0).DefaultView
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' Turning off auto-generation means only the grid's predefined columns are shown, such
            ' as Cln_Id, Cln_Idkala and Cln_Name, which other methods read.
            DGV.AutoGenerateColumns = False
            Me.DGV.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            If ConectionBank.State = Data.ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_SellPowerCraft", "RefreshBank")
            Call Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The row count and the confirmation prompt come before any database work. DeleteKala handles
    ''' its own errors, so RefreshBank still runs after a failed delete.
    ''' </summary>
    Private Sub BtnDell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDell.Click
        Try
            If DGV.RowCount <= 0 Then
                MessageBox.Show("کالایی برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If MessageBox.Show("آیا برای عملیات حذف پورسانت کالا مطمئن هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Call DeleteKala()
            Call RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_SellPowerCraft", "BtnDelKala_Click")
        End Try
    End Sub
    Private Sub DeleteKala()
        Try

            If ConectionBank.State = Data.ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using comm As New SqlCommand("delete from Define_Porsant where Id=@Id", ConectionBank)
                ' The row to delete is the grid's current row, identified by its Cln_Id cell. The
                ' value assigned through .Value replaces the one given to AddWithValue.
                comm.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = DGV("Cln_Id", DGV.CurrentRow.Index).Value
                comm.ExecuteNonQuery()
            End Using
            If ConectionBank.State = Data.ConnectionState.Open Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State = Data.ConnectionState.Open Then
                ConectionBank.Close()
            End If
            ' Any exception here, such as the database refusing the delete, shows the same
            ' cannot-delete message before the error is reported.
            MessageBox.Show("پورسانت کالای انتخابی شما قابل حذف شدن نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_SellPowerCraft", "DeleteKala")
        End Try
    End Sub

    ''' <summary>
    ''' Draws a header caption and a 1-based row number near the right edge of the grid, so row
    ''' index 0 shows "1". At 1000 or more rows the number starts at Width - 55 instead of Width -
    ''' 40, leaving room for the extra digit. The caption is redrawn at y = 6 each time a row is
    ''' painted.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        If DGV.RowCount < 1000 Then
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If DGV.RowCount <= 0 Then
            MessageBox.Show("گزارشی جهت چاپ وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The form stays disabled while the print dialog is open, and both the normal path and
            ' the catch enable it again.
            Me.Enabled = False
            Try
                Using s As New FrmPrint
                    ' This query uses the same joins as str but gives the columns the aliases the
                    ' print form expects, under the "PORSANT" choice.
                    s.PrintSQl = "select Define_Porsant.IdKala as Zarf ,Define_Kala.Nam ,Define_Porsant.RateSmall as Small ,Define_Porsant.RateBig as Big ," & _
                                              "Define_Porsant.RateCons as EndCost ,Define_Porsant.RateLevel_4 as Projoz ,Define_Porsant.RateLevel_5 as prokol ,define_porsant.RateExtra as prokolEnd,Define_Porsant.[Desc] as Disc ,Define_OneGroup.NamOne + ' - ' +Define_TwoGroup.NamTwo as GroupName " & _
                                              "from Define_Porsant inner join Define_Kala on Define_Kala.Id=Define_Porsant.Idkala inner join Define_OneGroup on " & _
                                              "Define_OneGroup.Id=Define_Kala.IdCodeOne inner join Define_TwoGroup on " & _
                                              "Define_TwoGroup.Id=Define_Kala.IdCodeTwo"

                    s.CHoose = "PORSANT"
                    s.ShowDialog()
                End Using
                Me.Enabled = True
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_SellPowerCraft", "BtnPrint_Click")
                Me.Enabled = True
            End Try
        End If
    End Sub
    Dim dv As DataView
    ''' <summary>
    ''' The record to edit is the current row's Cln_Id, and EDIT = 1 selects edit mode. If no row is
    ''' current, or the table is empty after the reload so that Rows(-1) throws, the catch reloads
    ''' the grid.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try

            Using aed As New AddEdit_SellPowerCraft
                aed.Idedit = CLng(DGV("Cln_Id", DGV.CurrentRow.Index).Value)
                aed.EDIT = 1
                aed.ShowDialog()
            End Using

            Call RefreshBank()
            ' After the reload, the Cln_Name cell of the last row is deselected and then selected
            ' again.
            DGV.Rows(DGV.RowCount - 1).Cells("Cln_Name").Selected = False
            DGV.Rows(DGV.RowCount - 1).Cells("Cln_Name").Selected = True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_SellPowerCraft", "BtnEdit_Click")
            Call RefreshBank()
        End Try

    End Sub
    Dim StrKala As String = ""
    Dim Dtv As New DataView
    ''' <summary>
    ''' The item list opens modally with its new-item button disabled. Tmp_Namkala and IdKala are
    ''' read after it closes, and an empty Tmp_Namkala means nothing is searched.
    ''' </summary>
    Private Sub BtnSerch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSerch.Click
        If DGV.RowCount <= 0 Then
            Exit Sub
        End If
        Dim frm As New Kala_List
        frm.BtnNewKala.Enabled = False
        frm.ShowDialog()
        frm.Dispose()
        If Not Tmp_Namkala = "" Then

            ' Rows are matched only when the grid has more than one row. The first row whose
            ' Cln_Idkala equals IdKala gets its name cell selected. If none matches, the first
            ' name cell is selected and then deselected.
            If DGV.RowCount > 1 Then
                For i As Integer = 0 To DGV.RowCount - 1
                    If DGV("Cln_Idkala", i).Value = IdKala Then
                        DGV("Cln_Name", i).Selected = True
                        Exit Sub
                    End If
                Next

                DGV("Cln_Name", 0).Selected = True
                DGV("Cln_Name", 0).Selected = False
            End If
        End If
    End Sub
    Dim InComFromKalaselect As Integer
    Dim txtChangeFlag As Boolean = False

End Class
