' Shows the branch lines that have at least one role mapping, and below them the roles mapped to
' whichever branch line is selected. Fill_Dgv builds the upper adapter once on load, and
' RefreshBank later re-runs that same adapter, so Fill_Dgv must run first. Entering a row in DGV
' calls Fill_KDgv, which loads the roles for that branch line into DGV2. Add and edit open
' FrmAddEdit_Role_Branch modally and refresh afterwards. The two delete functions remove mapping
' rows in a CommittableTransaction on the shared ConectionBank connection. Escape and F2 to F6
' route to the same handlers as the buttons.
Imports System.Data.SqlClient
Imports System.Transactions

Public Class FrmDefine_Role_Branch

    Dim DS_Brachlist As New DataSet
    Dim str As String = "SELECT p.Id IdPeriod ,B.Id IdBranch ,max(B.Name) as  NamBranch ,max(P.Name) as  NamPeriod FROM [DEF].[BranchLines] B JOIN [DEF].[Periods] P ON B.PeriodId = P.Id JOIN [dbo].[Role_Branch_Mapping] GBM ON GBM.BranchLineId = B.Id group by B.Id,p.Id"
    Dim dta_Brachlist As New SqlClient.SqlDataAdapter
    Dim bs_Brachlist As New BindingSource

    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        Try
            Using FrmAddEdit_Role_Branch As New FrmAddEdit_Role_Branch()
                FrmAddEdit_Role_Branch.EDIT = 0
                FrmAddEdit_Role_Branch.ShowDialog()
            End Using
            Call RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "cmdadd_Click")
            Call RefreshBank()
        End Try
    End Sub

    Private Sub FrmDefine_Role_Branch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Fill_Dgv()
    End Sub

    Private Sub Fill_Dgv()
        Try
            ' Clearing first stops Fill from appending a second copy of every row to Branch_list.
            DS_Brachlist.Clear()
            If dta_Brachlist IsNot Nothing Then dta_Brachlist.Dispose()
            dta_Brachlist = New SqlClient.SqlDataAdapter(str, DataSource)
            dta_Brachlist.Fill(DS_Brachlist, "Branch_list")
            ' The grid keeps its designer columns, which the other handlers look up by name
            ' (Cln_IdBranch, Cln_NamBranch).
            DGV.AutoGenerateColumns = False
            bs_Brachlist.DataSource = DS_Brachlist
            bs_Brachlist.DataMember = "Branch_list"
            DGV.DataSource = bs_Brachlist
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "fill_dgv")
            Me.Close()
        End Try
    End Sub

    Private Sub cmdedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdedit.Click

        ' Both grids must have rows: there must be a selected branch line, and that branch line
        ' must have at least one role.
        If DGV.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show(lblMsgNoRowEdit.Text, "توجه", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            RefreshBank()
            Exit Sub
        End If
        Try

            Dim RowNo As Integer = DGV.CurrentRow.Index
            Using FrmAddEdit_Role_Branch As New FrmAddEdit_Role_Branch
                ' EDIT = 1 puts the dialog in edit mode, with the branch id copied into both
                ' LBranch and TxtIdBranch.
                FrmAddEdit_Role_Branch.EDIT = 1
                FrmAddEdit_Role_Branch.LBranch.Text = CType(DGV.Item("Cln_IdBranch", DGV.CurrentRow.Index).Value, Long)
                FrmAddEdit_Role_Branch.TxtIdBranch.Text = CType(DGV.Item("Cln_IdBranch", DGV.CurrentRow.Index).Value, Long)
                FrmAddEdit_Role_Branch.TxtBranch.Text = DGV.Item("Cln_NamBranch", DGV.CurrentRow.Index).Value
                FrmAddEdit_Role_Branch.ShowDialog()
            End Using
            Call RefreshBank()
            If RowNo < DGV.RowCount Then DGV.CurrentCell = DGV.Item("Cln_NamBranch", RowNo)

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "cmdedit_Click")
            Call RefreshBank()
        End Try
    End Sub

    Private Sub DGV_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.RowEnter
        Try
            ' DGV2 is unbound before the reload. If the id cell cannot be read as a Long, the
            ' catch leaves the role grid empty instead of showing the previous branch's roles.
            DGV2.DataSource = Nothing
            Call Fill_KDgv(CType(DGV.Item("Cln_IdBranch", e.RowIndex).Value, Long))
        Catch ex As Exception
            DGV2.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' These objects are reused on every row change in DGV; each call to Fill_KDgv clears and
    ''' refills dsK.
    ''' </summary>
    Dim dsK As New DataSet
    Dim strK As String = ""
    Dim dtaK As New SqlClient.SqlDataAdapter
    Dim bsK As New BindingSource

    Private Sub Fill_KDgv(ByVal IdBranch As Long)
        Try
            DGV2.DataSource = Nothing
            dsK.Clear()

            ' The branch id is passed as @IdBranch, not concatenated, so each call changes only
            ' the parameter value.
            strK = vbTab & "select o.Id as IdOneGroup , o.Name as NamGroup from [dbo].[Role_Branch_Mapping] OBM join Define_Role o on OBM.RoleId = o.Id where  obm.BranchLineId =@IdBranch"


            If dtaK IsNot Nothing Then dtaK.Dispose()
            dtaK = New SqlClient.SqlDataAdapter(strK, DataSource)
            dtaK.SelectCommand.Parameters.AddWithValue("@IdBranch", IdBranch)
            dtaK.Fill(dsK, "listOneGroup")
            ' DGV2's designer columns are read by name elsewhere, for example Cln_IdOneGroup in
            ' the role delete.
            DGV2.AutoGenerateColumns = False
            bsK.DataSource = dsK
            bsK.DataMember = "listOneGroup"
            DGV2.DataSource = bsK
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch_Mapping_Branch", "fill_Kdgv")
            Me.Close()
        End Try
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a caption near the right edge at a fixed height, then the 1-based row number
            ' 40 pixels in from the grid's right edge, so RowIndex 0 shows 1.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40,
                e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub FrmDefine_Role_Branch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Each function key checks its button's Enabled state first, so the keyboard cannot
        ' trigger an action whose button is disabled. F1 does nothing.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then

        ElseIf e.KeyCode = Keys.F2 Then
            If Not cmdadd.Enabled Then
                Exit Sub
            End If
            cmdadd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If Not cmdedit.Enabled Then
                Exit Sub
            End If
            cmdedit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            If Not cmddel.Enabled Then
                Exit Sub
            End If
            cmddel_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        ElseIf e.KeyCode = Keys.F6 Then
            If Not BtnDelOneGroup.Enabled Then
                Exit Sub
            End If
            Call BtnDelOneGroup_Click(Nothing, Nothing)
        End If


    End Sub

    ''' <summary>
    ''' Re-runs the adapter built in Fill_Dgv. bs_Brachlist stays bound, so DGV shows the new rows,
    ''' and DGV2 stays empty until a row is entered again.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            DGV2.DataSource = Nothing
            DS_Brachlist.Clear()
            dta_Brachlist.Fill(DS_Brachlist, "Branch_list")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "RefreshBank")
            Me.Close()
        End Try
    End Sub

    Dim StrPay As String = ""

    Private Sub BtnDelOneGroup_Click(sender As Object, e As EventArgs) Handles BtnDelOneGroup.Click
        Try
            If DGV2.RowCount <= 0 Then
                MessageBox.Show(lblMsgNoRow.Text, "توجه",
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                RefreshBank()
                Exit Sub
            End If
            Dim DialogResult As String = MessageBox.Show(lblMsgDeleteOneGroup.Text, "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If DialogResult = System.Windows.Forms.DialogResult.Yes Then
                ' When only one role is left, the whole branch line's mappings are deleted with
                ' DeleteBranch_list. The branch line then drops out of the upper list, because
                ' that query requires a mapping.
                If DGV2.RowCount = 1 Then
                    If DeleteBranch_list(CType(DGV.Item("Cln_IdBranch", DGV.CurrentRow.Index).Value, Long)) Then
                        Call RefreshBank()
                    End If
                Else
                    ' Saves the upper grid's position so the same branch line is reselected after
                    ' the refresh.
                    Dim RowNo As Integer = DGV.CurrentRow.Index
                    ' Deletes only the mapping of the selected role (DGV2) to the selected branch
                    ' line (DGV).
                    DelOneGroup(CType(DGV2.Item("Cln_IdOneGroup", DGV2.CurrentRow.Index).Value, Long), CType(DGV.Item("Cln_IdBranch", DGV.CurrentRow.Index).Value, Long))
                    Call RefreshBank()
                    DGV.CurrentCell = DGV.Item("Cln_NamBranch", RowNo)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "BtnDelOneGroup")
            Call RefreshBank()
        End Try
    End Sub

    Private Sub cmddel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddel.Click
        Try
            If DGV.RowCount <= 0 Then
                MessageBox.Show(lblMsgNoRow.Text, "توجه",
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                RefreshBank()
                Exit Sub
            End If
            Dim DialogResult As String = MessageBox.Show(lblMsgDeleteBranch.Text, "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If DialogResult = System.Windows.Forms.DialogResult.Yes Then
                ' Removes every role mapping of the selected branch line, so the line disappears
                ' from the list after the refresh.
                If DeleteBranch_list(CType(DGV.Item("Cln_IdBranch", DGV.CurrentRow.Index).Value, Long)) Then
                    Call RefreshBank()
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "cmddel_Click")
            Call RefreshBank()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the shared connection if it is closed, enlists it in a new CommittableTransaction, and
    ''' deletes every mapping row for the branch line. It then commits, disposes the transaction and
    ''' closes the connection. It returns True even when no row matched. On any error it rolls back,
    ''' reports the error, refreshes the list and returns False.
    ''' </summary>
    Private Function DeleteBranch_list(ByVal IdBranch As Long) As Boolean
        Dim tx As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' Enlisting ties the delete command on ConectionBank to tx, so the delete takes effect
            ' only when tx.Commit runs.
            ConectionBank.EnlistTransaction(tx)
            Using CmdDelete As New SqlCommand("DELETE FROM [dbo].[Role_Branch_Mapping] WHERE BranchLineId=@IdBranch", ConectionBank)
                CmdDelete.Parameters.AddWithValue("@IdBranch", SqlDbType.BigInt).Value = IdBranch
                CmdDelete.ExecuteNonQuery()
            End Using
            tx.Commit()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            tx.Rollback()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "DeleteCashColector")
            RefreshBank()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the same open, enlist, delete, commit and close sequence as DeleteBranch_list. The
    ''' WHERE clause matches both the role id and the branch line id, so it removes at most the
    ''' mapping rows for that one pair.
    ''' </summary>
    Private Function DelOneGroup(ByVal OneGroupId As Long, ByVal BranchId As Long) As Boolean
        Dim tx As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tx)
            Using CmdDelete As New SqlCommand("DELETE FROM [dbo].[Role_Branch_Mapping] WHERE RoleId=@OneGroupId and BranchLineId=@BranchLineId ", ConectionBank)
                CmdDelete.Parameters.AddWithValue("@OneGroupId", SqlDbType.BigInt).Value = OneGroupId
                CmdDelete.Parameters.AddWithValue("@BranchLineId", SqlDbType.BigInt).Value = BranchId
                CmdDelete.ExecuteNonQuery()
            End Using
            tx.Commit()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' The rollback undoes the enlisted delete before the connection is closed and the list
            ' is refreshed.
            tx.Rollback()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefine_Role_Branch", "DeleteFactor")
            RefreshBank()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This handler only refreshes the list and has no Handles clause.
    ''' </summary>
    Private Sub BindingNavigatorMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshBank()


    End Sub

    Private Sub BindingNavigatorMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call RefreshBank()
    End Sub

    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            ' Uses the same right-edge row numbering as DGV_RowPostPaint, applied to the role
            ' grid.
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40,
                e.RowBounds.Location.Y)
        End Using
    End Sub

End Class
