' A Windows Forms screen that lists each group having at least one row in Define_Group_P_Anbar,
' and shows in DGV2 the Define_Anbar rows linked to whichever group row is entered in DGV. Add and
' edit open FrmAdd_EditGroup_P_Anbar as a modal dialog. Before opening it for edit, the current
' group and its linked rows are copied into the shared TxtIdOstan, Tmp_OneGroup and AllSelectKala.
' Deletes run a parameterized DELETE on the shared ConectionBank inside a CommittableTransaction,
' and RefreshBank then refills DGV by reusing the adapter that Fill_Dgv built, so Fill_Dgv must
' run first. Escape and F2 to F6 typed on the form or on either grid all go through GetKey.
Imports System.Data.SqlClient
Imports System.Transactions
Public Class FrmDefineGroup_P_Anbar
    Dim ds As New DataSet
    ''' <summary>
    ''' The inner join drops groups with no link rows, and grouping by id alone needs max() to
    ''' return one name per id. For example, group 3 with two linked rows gives a single row, 3 with
    ''' its name.
    ''' </summary>
    Dim str As String = "select define_group_p.id as IdGroup ,max(define_group_p.nam) as NamGroup  from define_group_p inner join Define_Group_P_Anbar  on Define_Group_P_Anbar.idgroup= define_group_p.id group by   define_group_p.id"
    Dim dta As New SqlDataAdapter
    Dim bs As New BindingSource
    Dim dsK As New DataSet
    ''' <summary>
    ''' Left empty here; Fill_KDgv sets the query text each time it runs.
    ''' </summary>
    Dim strK As String = ""
    Dim dtaK As New SqlDataAdapter
    Dim bsK As New BindingSource
    Private Sub FrmDefineGroup_P_Anbar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Fill_Dgv()

    End Sub
    Private Sub Fill_Dgv()
        Try

            ' The old adapter is disposed and a new one is built on DataSource. Clearing ds first
            ' stops a refill from appending to the rows already there.
            ds.Clear()
            If dta IsNot Nothing Then dta.Dispose()
            dta = New SqlDataAdapter(str, DataSource)
            dta.Fill(ds, "Define_Group_P_Anbar")
            ' Only the grid's predefined columns are shown. RowEnter and the buttons read the
            ' group id and name from Cln_Idgroup and Cln_NamGroup.
            DGV.AutoGenerateColumns = False
            bs.DataSource = ds
            bs.DataMember = "Define_Group_P_Anbar"
            DGV.DataSource = bs
            BN.BindingSource = bs


        Catch ex As Exception
            ' Any load failure closes the shared connection if it is open, logs the error and
            ' closes the form.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "fill_dgv")
            Me.Close()
        End Try
    End Sub
    Private Sub Fill_KDgv(ByVal IdGroup As Long)
        Try

            ' DGV2 is detached while dsK is cleared and refilled, and is rebound at the end.
            DGV2.DataSource = Nothing

            dsK.Clear()
            ' The link row's own Id is selected so that DeleteAnbar can remove a single
            ' association through Cln_Id. Idanbar and NamAnbar feed the edit dialog.
            strK = "SELECT Define_Anbar.ID as Idanbar ,Define_Anbar.Nam as NamAnbar,Define_Group_P_Anbar.Id FROM Define_Anbar INNER JOIN Define_Group_P_Anbar ON Define_Group_P_Anbar.Idanbar = Define_Anbar.Id WHERE IdGroup = @IdGroup ORDER BY NamAnbar"
            If dtaK IsNot Nothing Then dtaK.Dispose()
            dtaK = New SqlDataAdapter(strK, DataSource)
            ' IdGroup is a Long, so the parameter is inferred as a bigint.
            dtaK.SelectCommand.Parameters.AddWithValue("@IdGroup", IdGroup)
            dtaK.Fill(dsK, "Define_G_Anbar")
            DGV2.AutoGenerateColumns = False
            bsK.DataSource = dsK
            bsK.DataMember = "Define_G_Anbar"
            DGV2.DataSource = bsK


        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "fill_Kdgv")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reuses dta, so it depends on Fill_Dgv having set that adapter's query. DGV2 is emptied here
    ''' and filled again only when a row is next entered in DGV.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            DGV2.DataSource = Nothing
            ds.Clear()
            dta.Fill(ds, "Define_Group_P_Anbar")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "RefreshBank")
            Me.Close()
        End Try
    End Sub
    Private Sub DGV_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.RowEnter
        Try
            DGV2.DataSource = Nothing
            ' A missing or null id makes the Long conversion throw. The catch then leaves DGV2
            ' empty instead of reporting an error.
            Fill_KDgv(DGV("Cln_Idgroup", e.RowIndex).Value)
        Catch ex As Exception
            DGV2.DataSource = Nothing
        End Try
    End Sub
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a fixed caption 40 pixels in from the grid's right edge, then a 1-based row
            ' number at the same offset on each row, so row index 0 shows 1.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub DGV2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using

    End Sub
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Try
            Using FRM As New FrmAdd_EditGroup_P_Anbar
                ' EDIT = 0 opens the dialog in add mode. DGV is refreshed after the dialog closes,
                ' whatever it returned.
                FRM.EDIT = 0
                FRM.ShowDialog()
            End Using
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "Btnadd_Click")
            RefreshBank()
        End Try
    End Sub
    Private Sub Btnedit_Click(sender As Object, e As EventArgs) Handles Btnedit.Click
        ' Both grids must have rows. A selected group whose link list failed to load therefore
        ' cannot be edited.
        If DGV.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RefreshBank()
            Exit Sub
        End If

        Try
            Using FRM As New FrmAdd_EditGroup_P_Anbar
                FRM.EDIT = 1
                ' These shared values are set before ShowDialog so they are in place when the
                ' dialog opens.
                TxtIdOstan = DGV("Cln_Idgroup", DGV.CurrentRow.Index).Value
                Tmp_OneGroup = DGV("Cln_NamGroup", DGV.CurrentRow.Index).Value
                ' AllSelectKala is reset to empty and then grown by one element per DGV2 row. With
                ' 3 rows it ends with length 3, and element i holds the name and id from row i.
                Array.Resize(AllSelectKala, 0)
                For i As Integer = 0 To DGV2.RowCount - 1
                    Array.Resize(AllSelectKala, AllSelectKala.Length + 1)
                    AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV2("Cln_NamAnbar", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).Id = DGV2("Cln_Idanbar", i).Value

                Next

                FRM.ShowDialog()
            End Using
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "Btnedit_Click")
            RefreshBank()
        End Try
    End Sub
    Private Sub BtndelGroup_Click(sender As Object, e As EventArgs) Handles BtndelGroup.Click
        Try

            If DGV.RowCount <= 0 Then
                MessageBox.Show("گروه ویژه ای برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                RefreshBank()
                Exit Sub
            End If
            Dim MSG As String = MessageBox.Show("ايا مي خواهيد گروه ویژه جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MSG = vbYes Then
                ' Removes every link row of the group but leaves the define_group_p row in place.
                ' Because of the inner join, the group drops out of DGV after the refresh.
                Deletegroup(DGV("Cln_Idgroup", DGV.CurrentRow.Index).Value)
                RefreshBank()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "Btndel_Click")
            RefreshBank()
        End Try
    End Sub
    Private Function Deletegroup(ByVal Id As Long) As Boolean
        ' Created before the Try so the Catch can roll it back.
        Dim Tr As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            ' The shared connection is enlisted in the transaction, so the delete commits or rolls
            ' back as one unit.
            ConectionBank.EnlistTransaction(Tr)
            Using CMD As New SqlCommand("delete  from Define_Group_P_Anbar  where Idgroup=@Idgroup", ConectionBank)
                CMD.Parameters.AddWithValue("@Idgroup", Id)
                CMD.ExecuteNonQuery()
            End Using
            Tr.Commit()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The trace reads the group name from the current DGV row. This works because the
            ' caller has not yet refreshed the grid.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "رابطه گروه ویژه و انبار", "حذف گروه ویژه", "گروه ویژه :" & DGV("Cln_NamGroup", DGV.CurrentRow.Index).Value, "")

            Return True

        Catch ex As Exception
            ' On failure the delete is rolled back and the connection closed, and False is
            ' returned. The caller still calls RefreshBank as well.
            Tr.Rollback()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "DeleteUser")
            RefreshBank()
            Return False

        End Try
    End Function

    Private Sub BtnDelAnbar_Click(sender As Object, e As EventArgs) Handles BtnDelAnbar.Click
        Try
            If DGV2.RowCount <= 0 Then
                MessageBox.Show("انباری برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                RefreshBank()
                Exit Sub
            End If
            Dim MSG As String = MessageBox.Show("ايا مي خواهيد انبار جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MSG = vbYes Then
                ' Both names are captured before the delete because RefreshBank clears DGV2 and
                ' refills DGV. The trace is written only when DeleteAnbar reports success.
                Dim namGroup As String = DGV("Cln_NamGroup", DGV.CurrentRow.Index).Value
                Dim NamAnbar As String = DGV2("Cln_NamAnbar", DGV2.CurrentRow.Index).Value
                ' Passes the link row's Id, so only this one group-to-anbar association is
                ' removed.
                Dim Deleted As Boolean = DeleteAnbar(DGV2("Cln_Id", DGV2.CurrentRow.Index).Value)
                RefreshBank()
                If Deleted Then TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "رابطه گروه ویژه و  انبار ", "حذف انبار", "انبار :" & NamAnbar & " مربوط به گروه ویژه :" & namGroup, "")
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "BtnDelKala_Click")
            RefreshBank()
        End Try
    End Sub
    Private Function DeleteAnbar(ByVal Id As Long) As Boolean
        Dim Tr As New CommittableTransaction
        Try

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Tr)
            Using CMD As New SqlCommand("DELETE FROM Define_Group_P_Anbar WHERE Id=@Id", ConectionBank)
                CMD.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                CMD.ExecuteNonQuery()
            End Using

            ' Committed only after ExecuteNonQuery succeeds. If it throws, the Catch rolls back
            ' instead.
            Tr.Commit()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            Tr.Rollback()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineGroup_P_Anbar", "DeletePeople")
            RefreshBank()
            Return False
        End Try
    End Function
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' F2, F3, F4 and F6 call their button handlers only when the matching button is enabled. F5
    ''' refreshes, Escape closes the form, and F1 does nothing. The handlers are passed Nothing,
    ''' which none of them reads.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub

        ElseIf e.KeyCode = Keys.F1 Then

        ElseIf e.KeyCode = Keys.F2 Then
            If BtnAdd.Enabled = True Then BtnAdd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If Btnedit.Enabled = True Then Btnedit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            If BtndelGroup.Enabled = True Then BtndelGroup_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnDelAnbar.Enabled = True Then BtnDelAnbar_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If

    End Sub
    Private Sub FrmDefineGroup_P_Anbar_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV2_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.KeyDown
        GetKey(e)
    End Sub
End Class
