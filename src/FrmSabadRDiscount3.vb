' Lists discount baskets with their quantity ranges and lets permitted users add, edit, delete,
' search and print them. The upper grid shows one row per basket. The lower grid is bound to the
' shared view Dtv, which RowEnter and Btnedit filter down to the selected basket's ranges. Load
' checks the access string and the fiscal period before enabling buttons. Every add, edit or
' delete reloads both grids, which replaces Dtv, so the filter has to be applied again afterwards.
Imports System.Data.SqlClient
Public Class FrmSabadRDiscount3
    ''' <summary>
    ''' View over the lower grid's table; set by FillDgv2 and replaced on every reload, so a
    ''' RowFilter set on an earlier view is lost.
    ''' </summary>
    Dim Dtv As DataView
    Private Sub FrmSabadRDiscount3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first character of the access string gates entry to the form. A value of "-1" skips
        ' every check here and in SetButton.
        Access_Form = Get_Access_Form("F223")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                ' A leading "0" blocks the form entirely; any other digit lets loading continue.
                If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        FillDgv1()
        FillDgv2()
        SetButton()
        ' A negative AllowEdit closes the form. A value of 1 keeps it open read-only by disabling
        ' add, edit and delete.
        If AllowEdit < 0 Then
            MessageBox.Show("وضعیت دوره مالی نا مشخص است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        ElseIf AllowEdit = 1 Then
            BtnAdd.Enabled = False
            Btnedit.Enabled = False
            BtnDel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Characters 1 to 5 of the access string map to add, edit, delete, search and print, and a "0"
    ''' disables that button. For example, "110101" disables edit and search and leaves add, delete
    ''' and print enabled. Buttons are only ever disabled here, never re-enabled.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F223")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    BtnAdd.Enabled = False
                    Btnedit.Enabled = False
                    BtnDel.Enabled = False
                    btnSerch.Enabled = False
                    BtnPrint.Enabled = False
                End If
                If CDbl(Access_Form.Substring(1, 1)) = 0 Then
                    BtnAdd.Enabled = False
                End If
                If CDbl(Access_Form.Substring(2, 1)) = 0 Then
                    Btnedit.Enabled = False
                End If
                If CDbl(Access_Form.Substring(3, 1)) = 0 Then
                    BtnDel.Enabled = False
                End If
                If CDbl(Access_Form.Substring(4, 1)) = 0 Then
                    btnSerch.Enabled = False
                End If
                If CDbl(Access_Form.Substring(5, 1)) = 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount3", "SetButton")
            Me.Close()
        End Try
    End Sub
    Private Sub FillDgv1()
        Try
            Dim Da As New SqlDataAdapter
            Dim Dt As New DataTable
            ' DISTINCT collapses a basket's range rows into one line, as long as its dates and
            ' ActiveDate agree. Missing dates show as '--'.
            Da = New SqlDataAdapter("SELECT DISTINCT SabadRDiscount.IdSabad IdKala ,Define_Sabad.SabadName Nam ,isnull(SabadRDiscount.Date1, '--') AS Date1 ,isnull(SabadRDiscount.Date2, '--') AS Date2 ,SabadRDiscount.ActiveDate FROM SabadRDiscount" _
                                    & " INNER JOIN Define_Sabad ON Define_Sabad.IdSabad = SabadRDiscount.IdSabad ", DataSource)
            Da.Fill(Dt)
            DGV1.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount3", "FillDgv1")
            Me.Close()
        End Try
    End Sub
    Private Sub FillDgv2()
        Try
            Dim Da As New SqlDataAdapter
            Dim Dt As New DataTable
            ' Loads every range of every basket, not just the selected one. Count1 and Count2
            ' repeat AzKol and TaKol, and the DK columns are constant zeros that fill the grid's
            ' columns.
            Da = New SqlDataAdapter("SELECT AzKol ,AzJoz ,TaKol ,TaJoz ,AzKol Count1 ,TaKol Count2 ,SabadRDiscount.Discount ,SabadRDiscount.IdSabad Idkala ,0 DK_KOL ,0 DK_JOZ ,0 DK ,SabadRDiscount.Active FROM SabadRDiscount " _
                                    & "INNER JOIN Define_Sabad ON Define_Sabad.IdSabad = SabadRDiscount.IdSabad", DataSource)
            Da.Fill(Dt)
            ' Binding through the DefaultView keeps a reference that can later be narrowed with
            ' RowFilter instead of querying again.
            Dtv = Dt.DefaultView
            DGV2.DataSource = Dtv
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount3", "FillDgv2")
            Me.Close()
        End Try
    End Sub
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Try
            ' The dialog is opened in add mode. Both grids are reloaded afterwards whatever the
            ' dialog did.
            Using Frm As New FrmAddEditSabadRDiscount3
                Frm.Edit = False
                Frm.ShowDialog()

            End Using
            FillDgv1()
            FillDgv2()
            DGV1_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount3", "BtnAdd")
        End Try
    End Sub

    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged

    End Sub

    Private Sub Btnedit_Click(sender As Object, e As EventArgs) Handles Btnedit.Click
        If DGV1.RowCount = 0 Or DGV1.CurrentRow Is Nothing Then
            MessageBox.Show("ردیفی برای ویرایش انتخاب نشده است", "کاربرگرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' Position and id are captured before the reload so the same row can be reselected and
            ' refiltered afterwards.
            Dim Slct As Integer = DGV1.CurrentRow.Index
            Dim IdKala As Integer = CInt(DGV1.CurrentRow.Cells("ClnIdKala").Value)
            Using Frm As New FrmAddEditSabadRDiscount3
                Frm.Edit = True
                Frm.Idkala = DGV1.CurrentRow.Cells("ClnIdKala").Value
                Frm.ActivDate = DGV1.CurrentRow.Cells("ClnActiveDate").Value
                ' Dates are passed to the dialog only when the basket's ActiveDate flag is set.
                If DGV1.CurrentRow.Cells("ClnActiveDate").Value = True Then
                    Frm.Date1 = DGV1.CurrentRow.Cells("ClnDate1").Value
                    Frm.Date2 = DGV1.CurrentRow.Cells("ClnDate2").Value
                End If
                ' AllSelectKala is emptied, then grown by one element per range row, and hands the
                ' basket's existing ranges to the edit dialog.
                ReDim AllSelectKala(-1)
                ' Filtering first makes DGV2.Rows hold only this basket's ranges when the loop
                ' below reads them.
                Dtv.RowFilter = "IdKala=" & IdKala
                For Each Dr As DataGridViewRow In DGV2.Rows
                    ReDim Preserve AllSelectKala(AllSelectKala.Length)
                    AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV1.CurrentRow.Cells("ClnIdKala").Value
                    AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV1.CurrentRow.Cells("ClnNam").Value
                    ' The range fields are stored in members whose names differ from the columns.
                    ' The dialog has to read them back from the same members.
                    AllSelectKala(AllSelectKala.Length - 1).Batch = Dr.Cells("ClnDiscount").Value
                    AllSelectKala(AllSelectKala.Length - 1).CostL_4 = Dr.Cells("ClnAzKol").Value
                    AllSelectKala(AllSelectKala.Length - 1).Costl_5 = Dr.Cells("ClnAzJoz").Value
                    AllSelectKala(AllSelectKala.Length - 1).CostSkala = Dr.Cells("ClnTaKol").Value
                    AllSelectKala(AllSelectKala.Length - 1).Cost_Bazar = Dr.Cells("ClnTaJoz").Value
                    AllSelectKala(AllSelectKala.Length - 1).Darsad1 = Dr.Cells("ClnCount1").Value
                    AllSelectKala(AllSelectKala.Length - 1).Darsad2 = Dr.Cells("ClnCount2").Value
                    AllSelectKala(AllSelectKala.Length - 1).Dk = Dr.Cells("ClnDk").Value
                    AllSelectKala(AllSelectKala.Length - 1).DK_KOL = Dr.Cells("ClnDkKol").Value
                    AllSelectKala(AllSelectKala.Length - 1).DK_JOZ = Dr.Cells("ClnDkJoz").Value
                    AllSelectKala(AllSelectKala.Length - 1).str1 = Dr.Cells("ClnActive").Value
                Next
                Frm.ShowDialog()
            End Using
            FillDgv1()
            FillDgv2()
            ' Reselects the edited row by its old position after the reload, so the row order of
            ' the new query result decides which basket ends up selected.
            DGV1.Rows(Slct).Cells("ClnNam").Selected = False
            DGV1.CurrentCell = DGV1.Rows(Slct).Cells("ClnNam")
            DGV1.Rows(Slct).Cells("ClnNam").Selected = True
            ' The reload created a new view, so the filter is set again and rebound.
            Dtv.RowFilter = "IdKala=" & IdKala
            DGV2.DataSource = Dtv

            DGV1_SelectionChanged(Nothing, Nothing)

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount3", "Btnedit")
        End Try

    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a header label and a 1-based row number 40 pixels from the right edge of the
            ' grid. Row index 0 is drawn as 1.
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        If DGV1.RowCount = 0 Or DGV1.CurrentRow Is Nothing Then
            MessageBox.Show("ردیفی برای حذف انتخاب نشده است", "کاربرگرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Deletion runs only on a Yes answer, and both grids reload only in that case.
        If MessageBox.Show("آیا برای حذف کالای مورد نظر مطمئن هستید ؟", "کاربرگرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Call Dell()
            FillDgv1()
            FillDgv2()
        End If
    End Sub
    ''' <summary>
    ''' Removes every range row of the basket selected in the upper grid in one statement.
    ''' </summary>
    Private Sub Dell()
        Try

            ' The shared connection is opened only when it is not already open, and it is closed
            ' on both the success and error paths.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("Delete From SabadRDiscount where IdSabad=@IdSabad", ConectionBank)
                cmd.Parameters.AddWithValue("@IdSabad", DGV1.CurrentRow.Cells("ClnIdKala").Value)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount3", "Dell")
        End Try

    End Sub

    ''' <summary>
    ''' Kala_List sets the shared Tmp_Namkala and IdKala. An empty name means nothing was picked.
    ''' </summary>
    Private Sub btnSerch_Click(sender As Object, e As EventArgs) Handles btnSerch.Click
        If DGV1.RowCount <= 0 Then Exit Sub
        Using Frm As New Kala_List
            Frm.ShowDialog()
        End Using
        If Tmp_Namkala = "" Then
            DGV1_SelectionChanged(Nothing, Nothing)
            Exit Sub
        End If
        For Each DRw As DataGridViewRow In DGV1.Rows
            ' Matches on the shared IdKala from the picker, not on a local value. The first match
            ' becomes the current row and ends the search.
            If DRw.Cells("ClnIdKala").Value = IdKala Then
                DGV1.CurrentCell = DGV1("ClnNam", DRw.Index)
                DGV1("ClnNam", DRw.Index).Selected = True
                DGV1_SelectionChanged(Nothing, Nothing)
                Exit Sub
            Else
                ' For each row that does not match, the selection of the first row is set and then
                ' cleared.
                DGV1("ClnNam", 0).Selected = True
                DGV1("ClnNam", 0).Selected = False
            End If
        Next
        DGV1_SelectionChanged(Nothing, Nothing)
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        If DGV1.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("گزارشی جهت چاپ وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The form is disabled while the print dialog is open and re-enabled after it closes or
        ' after an error.
        Enabled = False
        Try
            Using Frm As New FrmPrint
                ' Report query over all baskets, not only the selected one. The CASE turns Active
                ' values 1 and 0 into Persian active and inactive labels.
                Frm.PrintSQl =
                    "SELECT SabadRDiscount.IdSabad AS kalaCode" &
                    " ,Define_Sabad.SabadName AS KalaName" &
                    " ,azkol FUnit1" &
                    " ,AzJoz FUnit2" &
                    " ,TaKol ToUnit1" &
                    " ,TaJoz ToUnit2" &
                    " ,Azjoz FNumber" &
                    " ,Tajoz ToNumber" &
                    " ,SabadRDiscount.Discount" &
                    " ,SabadRDiscount.Date1 AS FDate" &
                    " ,SabadRDiscount.Date2 AS ToDate" &
                    " ,ActiveORInactive = CASE Active" &
                    " WHEN 1" &
                    " THEN N'فعال'" &
                    " WHEN 0" &
                    " THEN N'غیر فعال'" &
                    " END" &
                    " FROM SabadRDiscount" &
                    " INNER JOIN Define_Sabad ON Define_Sabad.IdSabad = SabadRDiscount.IdSabad "
                ' Tells FrmPrint which report layout to use with the query above.
                Frm.CHoose = "KALARDISCOUNT"
                Frm.ShowDialog()
            End Using
            Enabled = True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRDiscount3", "BtnPrint_Click")
            Enabled = True
            Exit Sub
        End Try
    End Sub

    Private Sub DGV1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.RowEnter
        Try
            If DGV1.CurrentRow IsNot Nothing Then
                ' Narrows the lower grid to the entered row's basket. Errors are ignored, for
                ' example when the upper grid is bound before FillDgv2 has assigned Dtv.
                Dtv.RowFilter = "Idkala=" & DGV1("ClnIdKala", e.RowIndex).Value
            End If
        Catch
        End Try
    End Sub
End Class
