Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' Shown by LoginForm when a user is still marked logged in (Define_User.UserLogIn >= 1) and on F8.
''' Repairing clears the user's UserLogIn flag (the encrypted value LoginForm writes, here "0").
''' id: the user; LogOutMe: repair that user; AutoLogOut: do it at once, without asking, and close.
''' </summary>
Public Class FrmRepairUser
    ''' <summary>
    ''' Row whose user is repaired when LogOutMe is set, and which LoadUsers always lists and
    ''' selects even if that user is not marked logged in.
    ''' </summary>
    Public id As Long
    Public AutoLogOut As Boolean
    Public LogOutMe As Boolean

    Private Sub FrmRepairUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LoadUsers()
        Catch ex As Exception
            GetError(ex.Message, Me.Name, "FrmRepairUser_Load")
        End Try
    End Sub

    Private Sub FrmRepairUser_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown runs after Load, so the grid is already filled. Both flags must be set; AutoLogOut
        ' alone does nothing here.
        If AutoLogOut And LogOutMe Then
            RepairUser(id)
            Me.Close()
        End If
    End Sub

    Private Sub LoadUsers()
        Dim descryss As New DESCryptoServiceProvider()
        Dim sec1 As New Security()
        descryss.IV = sec1.Kiv
        descryss.Key = sec1.Kkey
        Dim ds As New DataTable
        Try
            ' ConnectionState.Closed is 0, so the checks against 0 below close the shared
            ' connection whenever it is not closed.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmdu As New SqlCommand("SELECT Id,Nam,UserLogIn FROM Define_User", ConectionBank)
                ds.Load(cmdu.ExecuteReader)
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            GetError(ex.Message, Me.Name, "LoadUsers")
        End Try
        Dim dt As New DataTable
        dt.Columns.Add("Id", GetType(Long))
        dt.Columns.Add("Nam", GetType(String))
        For Each r As DataRow In ds.Rows
            Dim LogIn As String = "0"
            ' A NULL UserLogIn counts as "0". Otherwise the stored value is decrypted with the
            ' same DES key and IV that RepairUser encrypts with.
            If r.Item("UserLogIn") IsNot DBNull.Value Then LogIn = sec1.StringDecrypt(r.Item("UserLogIn"), descryss.CreateDecryptor)
            ' Val reads the leading number, so "2" lists the user and text that is not a number
            ' gives 0 and hides them. The row for id is added whatever its flag says.
            If Val(LogIn) >= 1 Or CLng(r.Item("Id")) = id Then dt.Rows.Add(r.Item("Id"), r.Item("Nam"))
        Next
        DGV.DataSource = dt
        DGV.Columns("Id").HeaderText = "کد"
        DGV.Columns("Nam").HeaderText = "نام کاربر"
        DGV.Columns("Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Makes the row for id current, so BtnRepair_Click targets it by default when LogOutMe is
        ' off.
        For Each row As DataGridViewRow In DGV.Rows
            If CLng(row.Cells("Id").Value) = id Then DGV.CurrentCell = row.Cells("Nam")
        Next
    End Sub

    Private Sub RepairUser(ByVal IdU As Long)
        Try
            Dim descryss As New DESCryptoServiceProvider()
            Dim sec1 As New Security()
            descryss.IV = sec1.Kiv
            descryss.Key = sec1.Kkey
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmdA As New SqlCommand("Update Define_User Set UserLogIn=@UserLogIn WHERE Id=@Id", ConectionBank)
                ' Writes the encrypted text "0", so a later LoadUsers decrypts it to 0 and no
                ' longer lists this user unless it is id.
                cmdA.Parameters.AddWithValue("@UserLogIn", SqlDbType.VarBinary).Value = sec1.StringEncrypt("0", descryss.CreateEncryptor)
                cmdA.Parameters.AddWithValue("@Id", IdU)
                cmdA.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            ' Drops the pooled connections for this connection string, so the next Open starts a
            ' fresh physical connection.
            SqlConnection.ClearPool(ConectionBank)
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            GetError(ex.Message, Me.Name, "RepairUser")
        End Try
    End Sub

    Private Sub BtnRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRepair.Click
        Try
            Dim IdU As Long = id
            ' Without LogOutMe, the selected grid row decides the user. With no current row,
            ' nothing is repaired and the form stays open.
            If Not LogOutMe Then
                If DGV.CurrentRow Is Nothing Then Exit Sub
                IdU = DGV.CurrentRow.Cells("Id").Value
            End If
            ' RepairUser catches and reports its own errors, so the form closes even when the
            ' update failed.
            RepairUser(IdU)
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message, Me.Name, "BtnRepair_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
