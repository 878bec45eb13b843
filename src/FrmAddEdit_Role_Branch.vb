Imports System.Data.SqlClient
''' <summary>
''' Links a branch ([DEF].[BranchLines]) to roles (Define_Role) in Role_Branch_Mapping, for FrmDefine_Role_Branch.
''' </summary>
Public Class FrmAddEdit_Role_Branch
    ''' <summary>0 (add): a branch without links is chosen; 1 (edit): the caller's branch is fixed and its links are shown ticked.</summary>
    Public EDIT As Integer

    Private Sub FrmAddEdit_Role_Branch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DtH As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,Name AS Nam FROM [DEF].[BranchLines] ORDER BY Name", DataSource)
                Da.Fill(DtH)
            End Using
            CmbHead.DisplayMember = "Nam"
            CmbHead.ValueMember = "Id"
            CmbHead.DataSource = DtH
            CmbHead.SelectedIndex = -1
            Dim DtI As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,Name AS Nam FROM Define_Role ORDER BY Name", DataSource)
                Da.Fill(DtI)
            End Using
            DtI.Columns.Add("Sel", GetType(Boolean))
            For Each R As DataRow In DtI.Rows
                R("Sel") = False
            Next
            DGV.AutoGenerateColumns = False
            DGV.DataSource = DtI
            If EDIT = 1 Then
                ' The branch comes from the caller: FrmDefine_Role_Branch puts its id in TxtIdBranch (and LBranch) and its name in TxtBranch.
                Dim IdHead As Object = If(IsNumeric(TxtIdBranch.Text), CType(CmbHead.DataSource, DataTable).Select("Id = " & CLng(TxtIdBranch.Text)).FirstOrDefault()?("Id"), Nothing)
                If IdHead IsNot Nothing Then CmbHead.SelectedValue = IdHead
                CmbHead.Enabled = False
                Using Da As New SqlDataAdapter("SELECT RoleId FROM [dbo].[Role_Branch_Mapping] WHERE BranchLineId = @IdHead", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@IdHead", If(IdHead, 0))
                    Dim DtL As New DataTable
                    Da.Fill(DtL)
                    For Each L As DataRow In DtL.Rows
                        For Each R As DataRow In DtI.Rows
                            If R("Id").ToString = L(0).ToString Then R("Sel") = True
                        Next
                    Next
                End Using
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEdit_Role_Branch", "FrmAddEdit_Role_Branch_Load")
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Try
            Dim S As String = TxtSearch.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            CType(DGV.DataSource, DataTable).DefaultView.RowFilter = If(S = "", "", "Nam LIKE '%" & S & "%'")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        For I As Integer = 0 To DGV.RowCount - 1
            DGV("Cln_Select", I).Value = ChkAll.Checked
        Next
    End Sub

    ''' <summary>
    ''' Replaces the links of the branch with the ticked rows in one transaction: its rows in [dbo].[Role_Branch_Mapping] are
    ''' deleted and one row is added per ticked item. In add mode a branch that already has links is refused.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Tran As SqlTransaction = Nothing
        Try
            DGV.EndEdit()
            If CmbHead.SelectedIndex < 0 Then
                MessageBox.Show("شعبه را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim Ids As New List(Of Object)
            For Each R As DataRow In CType(DGV.DataSource, DataTable).Rows
                If CBool(R("Sel")) Then Ids.Add(R("Id"))
            Next
            If Ids.Count = 0 Then
                MessageBox.Show("هیچ موردی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If EDIT = 0 Then
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM [dbo].[Role_Branch_Mapping] WHERE BranchLineId = @IdHead", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    If CInt(Cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("این شعبه قبلا تعریف شده است، از ویرایش استفاده کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End Using
            End If
            Tran = ConectionBank.BeginTransaction()
            Using Cmd As New SqlCommand("DELETE FROM [dbo].[Role_Branch_Mapping] WHERE BranchLineId = @IdHead", ConectionBank, Tran)
                Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                Cmd.ExecuteNonQuery()
            End Using
            For Each Id As Object In Ids
                Using Cmd As New SqlCommand("INSERT INTO [dbo].[Role_Branch_Mapping] (BranchLineId ,RoleId) VALUES (@IdHead ,@IdItem)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    Cmd.Parameters.AddWithValue("@IdItem", Id)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Tran.Commit()
            Me.Close()
        Catch ex As Exception
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEdit_Role_Branch", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAddEdit_Role_Branch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
