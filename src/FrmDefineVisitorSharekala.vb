' Lists visitors that have product-share rows in one grid and, for the visitor entered in that
' grid, their product shares in a second grid. Loading the top grid fires RowEnter, which calls
' Fill_KDgv to reload the detail rows. Add and edit open FrmAdd_EditVisitorSharekala modally, and
' edit and select first copy the detail rows into the shared AllSelectKala array. state_select
' records whether the form was closed through select, so code that opened it can read the outcome.
' Deletes and refreshes share the global ConectionBank connection, opening it only when it is
' closed.
Imports System.Data.SqlClient

Public Class FrmDefineVisitorSharekala
    ''' <summary>
    ''' Stays False unless BtnSelect_Click copies the detail rows, so it is True only after a
    ''' successful select.
    ''' </summary>
    Public state_select As Boolean = False
    ''' <summary>
    ''' Detail table bound to DGV2. Fill_KDgv reuses it by clearing and refilling it, while Fill_Dgv
    ''' fills a separate local table for DGV.
    ''' </summary>
    Private Dt As New DataTable
    Private Sub FrmDefineVisitorSharekala_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Fill_Dgv()


            ' The Contains check keeps the load from throwing when the grid has no column by that
            ' name.
            If DGV2.Columns.Contains("Cln_Namekala") = True Then
                DGV2.Columns("Cln_Namekala").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If

        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "FrmDefineVisitorSharekala_Load")
        End Try
    End Sub
    ''' <summary>
    ''' Builds one row per visitor that has at least one share row, because the INNER JOIN drops
    ''' visitors without one. When the current user has visitor assignments, only those visitors are
    ''' listed.
    ''' </summary>
    Private Sub Fill_Dgv()
        Try
            Dim Dt As New DataTable
            Dim Where As String = ""

            If HascountUserRVisitor(Id_User) > 0 Then
                Where = " where Idvisitor in ( select IdVisitor from Define_UserRVisitor where Define_UserRVisitor.iduser=" & Id_User & ")"
            Else
                Where = ""
            End If
            ' The label is shown only when the list is filtered to the user's assigned visitors.
            If Where <> "" Then LblUserRVisitor.Visible = True
            ' GROUP BY Idvisitor collapses a visitor's share rows into one. max(Nam) just returns
            ' the visitor's single joined name. max(DateEXP) picks the largest expiry among their
            ' rows.
            Using da As New SqlDataAdapter("SELECT Define_VisitorSharekala.Idvisitor " _
                                      & ",max(Define_Visitor.Nam) AS Nam" _
                                      & ",max(Define_VisitorSharekala.DateEXP) AS DateEXP" _
                                      & " FROM Define_Visitor" _
                                      & " INNER JOIN Define_VisitorSharekala ON Define_Visitor.Id = Define_VisitorSharekala.Idvisitor " & Where & "  GROUP BY Idvisitor", DataSource)
                da.Fill(Dt)
            End Using
            ' Binding a freshly filled table makes the grid enter its first row, which reloads
            ' DGV2 through DGV_RowEnter.
            DGV.DataSource = Dt
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "fill_dgv")
        End Try
    End Sub

    Private Sub Fill_KDgv(ByVal Idvisitor As Long)
        Try
            ' Clear removes the rows but keeps the columns, so the rebound grid keeps its column
            ' layout between visitors.
            Dt.Clear()
            ' Kol and Joz come back NULL whenever Number_share is NULL. TypecreditName maps
            ' Typecredit 0, 1 and 2 to labels, and any other value gets the same label as 0.
            Using da As New SqlDataAdapter("SELECT Define_VisitorSharekala.Id" _
                                    & " ,Define_VisitorSharekala.Idkala" _
                                    & " ,Define_Kala.Nam AS Namekala" _
                                    & " ,Idvisitor" _
                                    & " ,Darsad_share" _
                                    & " ,Number_share" _
                                    & " ,Define_Kala.DK" _
                                    & " ,Define_Kala.DK_KOL" _
                                    & " ,Define_Kala.DK_joz" _
                                    & " ,Kol = CASE" _
                                    & " WHEN Number_share IS NULL THEN NULL" _
                                    & " ELSE Kol" _
                                    & " END" _
                                    & " ,Joz = CASE" _
                                    & " WHEN Number_share IS NULL THEN NULL" _
                                    & " ELSE Joz" _
                                    & " END" _
                                    & " ,Typecredit" _
                                    & " ,TypecreditName=case when Typecredit=0 then N'روزانه' when Typecredit=1 then N'هفتگی' when Typecredit=2 then N'ماهانه' else N'روزانه' end" _
                                    & " FROM Define_VisitorSharekala" _
                                    & " INNER JOIN Define_Kala ON Define_Kala.Id = Define_VisitorSharekala.Idkala" _
                                    & " WHERE Define_VisitorSharekala.Idvisitor =  " & Idvisitor, DataSource)
                da.Fill(Dt)
            End Using
            DGV2.DataSource = Dt
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "fill_Kdgv")
        End Try
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the header caption at a fixed height of 6 pixels, 40 pixels in from the grid's
            ' right edge.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            ' Row numbers are 1-based, so row index 0 is drawn as "1", level with that row's top.
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub DGV2_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub DGV_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.RowEnter
        Try
            ' A DBNull id makes CLng throw. The catch then unbinds DGV2 instead of reporting an
            ' error.
            Call Fill_KDgv(CLng(DGV.Item("Cln_Idvisitor", e.RowIndex).Value))

        Catch ex As Exception
            DGV2.DataSource = Nothing
        End Try
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            Using Frm As New FrmAdd_EditVisitorSharekala
                ' EDIT = 0 opens the dialog for a new entry. The list is refreshed after it
                ' closes, whatever the dialog result.
                Frm.EDIT = 0
                Frm.ShowDialog()
            End Using
            Call Fill_Dgv()
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "Btnadd_Click")
        End Try
    End Sub

    Private Sub Btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnedit.Click
        ' Editing needs both a selected visitor and at least one of their product rows.
        If DGV.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Using Frm As New FrmAdd_EditVisitorSharekala
                Frm.EDIT = 1
                ' These shared variables and the date box are filled before ShowDialog, so they
                ' are set while the dialog runs.
                TxtIdOstan = DGV.Item("Cln_Idvisitor", DGV.CurrentRow.Index).Value
                Tmp_OneGroup = DGV.Item("Cln_Nam", DGV.CurrentRow.Index).Value
                Frm.TxtDate.ThisText = DGV.Item("Cln_DateEXP", DGV.CurrentRow.Index).Value
                ' ReDim to -1 gives an empty array. Each pass then grows it by one, so for two
                ' rows Length goes 0 to 1 to 2 and each row lands at index Length - 1.
                ReDim AllSelectKala(-1)
                For i As Integer = 0 To DGV2.RowCount - 1
                    ReDim Preserve AllSelectKala(AllSelectKala.Length)
                    AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV2.Item("Cln_Namekala", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).Id = DGV2.Item("Cln_Id", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV2.Item("Cln_Idkala", i).Value
                    ' A NULL Darsad_share is stored as 0.
                    AllSelectKala(AllSelectKala.Length - 1).Darsad1 = If(DGV2.Item("Cln_Darsad_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Darsad_share", i).Value)

                    AllSelectKala(AllSelectKala.Length - 1).Darsad2 = If(DGV2.Item("Cln_Number_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Number_share", i).Value)

                    ' KolCount and JozCount follow Number_share, not their own columns. When
                    ' Number_share is NULL, the query has already nulled Kol and Joz, so both
                    ' become 0.
                    AllSelectKala(AllSelectKala.Length - 1).KolCount = If(DGV2.Item("Cln_Number_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Kol", i).Value)

                    AllSelectKala(AllSelectKala.Length - 1).JozCount = If(DGV2.Item("Cln_Number_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Joz", i).Value)

                    AllSelectKala(AllSelectKala.Length - 1).Dk = DGV2.Item("Cln_Dk", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).DK_KOL = DGV2.Item("Cln_DK_KOL", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).DK_JOZ = DGV2.Item("Cln_DK_JOZ", i).Value
                    ' Typecredit is copied into IdCodeOne.
                    AllSelectKala(AllSelectKala.Length - 1).IdCodeOne = DGV2.Item("Cln_Typecredit", i).Value
                Next
                Frm.ShowDialog()
            End Using
            Call Fill_Dgv()
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "Btnedit_Click")
        End Try
    End Sub

    Private Sub BtndelVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtndelVisitor.Click
        Try
            If DGV.RowCount <= 0 Then
                MessageBox.Show("ویزیتوری برای حذف وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("ايا مي خواهيد ویزیتور انتخابی حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Removes every share row of the visitor. The Define_Visitor row itself is not
                ' touched.
                Call DeleteVisitor(DGV.Item("Cln_Idvisitor", DGV.CurrentRow.Index).Value)
                Call Fill_Dgv()
                ' With no visitors left, no row is entered. Calling with 0 clears the detail table
                ' and refills it only with rows whose Idvisitor is 0.
                If DGV.Rows.Count = 0 Then Call Fill_KDgv(0)
            End If
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "BtndelVisitor_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True once the command runs. On failure it closes the shared connection, reports
    ''' through GetError and returns False.
    ''' </summary>
    Private Function DeleteVisitor(ByVal Id As Long) As Boolean
        Try
            ' The connection is opened only if it is closed and is closed again afterwards, so it
            ' is left closed on both the success and failure paths.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Cmd As New SqlCommand("delete  from Define_VisitorSharekala  where Idvisitor=" & Id, ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "DeleteVisitor")
            Return False
        End Try
    End Function

    Private Sub BtnDelkala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelkala.Click
        Try
            If DGV2.RowCount <= 0 Then
                MessageBox.Show("کالای برای حذف وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("ايا مي خواهيد کالای انتخابی حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Names are read before deleting because the grids are rebound afterwards, and the
                ' log entry needs them.
                Dim Tmp_Visitor As String = DGV.Item("Cln_Nam", DGV.CurrentRow.Index).Value
                Dim Tmp_Kala As String = DGV2.Item("Cln_Namekala", DGV2.CurrentRow.Index).Value
                ' If the delete fails, nothing is logged or refreshed.
                If Not Deletekala(DGV2.Item("Cln_Id", DGV2.CurrentRow.Index).Value) Then Exit Sub
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "سهمیه بندی ویزیتور -کالا", "حذف کالا", "نام کالا :" & Tmp_Kala & " مربوط به ویزیتور :" & Tmp_Visitor, "")
                Call Fill_KDgv(DGV.CurrentRow.Cells("Cln_Idvisitor").Value)
                ' When the visitor has no product rows left, the grouped INNER JOIN query no
                ' longer returns them, so the visitor list is reloaded.
                If DGV2.Rows.Count = 0 Then
                    Call Fill_Dgv()
                End If
            End If
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "BtnDelKala_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one share row by its own Id, as a parameter. It mirrors DeleteVisitor's open, close
    ''' and False-on-failure handling.
    ''' </summary>
    Private Function Deletekala(ByVal Id As Long) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Cmd As New SqlCommand("DELETE FROM Define_VisitorSharekala WHERE ID=@Id", ConectionBank)
                With Cmd
                    ' AddWithValue first stores the SqlDbType enum as the value. The .Value
                    ' assignment then replaces it, so Id is what is sent.
                    .Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                    .ExecuteNonQuery()
                End With
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "Deletekala")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Leaves the shared connection closed when the form goes away.
    ''' </summary>
    Private Sub FrmDefineVisitorSharekala_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
    End Sub

    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        ' With nothing to select, the form still closes, and state_select is False.
        If DGV.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("سطری برای انتخاب وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            state_select = False
            Me.Close()
            Exit Sub
        End If
        Try
            ' Builds the array the same way as Btnedit_Click, one element per detail row. Id is
            ' not copied here.
            ReDim AllSelectKala(-1)
            For i As Integer = 0 To DGV2.RowCount - 1
                ReDim Preserve AllSelectKala(AllSelectKala.Length)

                AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV2.Item("Cln_Namekala", i).Value
                AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV2.Item("Cln_Idkala", i).Value
                AllSelectKala(AllSelectKala.Length - 1).Darsad1 = If(DGV2.Item("Cln_Darsad_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Darsad_share", i).Value)

                AllSelectKala(AllSelectKala.Length - 1).Darsad2 = If(DGV2.Item("Cln_Number_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Number_share", i).Value)

                AllSelectKala(AllSelectKala.Length - 1).KolCount = If(DGV2.Item("Cln_Number_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Kol", i).Value)

                AllSelectKala(AllSelectKala.Length - 1).JozCount = If(DGV2.Item("Cln_Number_share", i).Value Is DBNull.Value, 0, DGV2.Item("Cln_Joz", i).Value)


                AllSelectKala(AllSelectKala.Length - 1).Dk = DGV2.Item("Cln_Dk", i).Value
                AllSelectKala(AllSelectKala.Length - 1).DK_KOL = DGV2.Item("Cln_DK_KOL", i).Value
                AllSelectKala(AllSelectKala.Length - 1).DK_JOZ = DGV2.Item("Cln_DK_JOZ", i).Value
                AllSelectKala(AllSelectKala.Length - 1).IdCodeOne = DGV2.Item("Cln_Typecredit", i).Value
            Next
            ' state_select is set to True only after every row has been copied, so an exception in
            ' the loop leaves it unchanged and the form open.
            state_select = True
            Me.Close()
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineVisitorSharekala", "BtnSelect_Click")
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Marks the close as not selected.
        state_select = False
        Me.Close()
    End Sub
End Class
