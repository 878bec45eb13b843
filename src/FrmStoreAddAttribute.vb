' Collects a new attribute name in a dialog and writes it to the StoreDefineAttribute table.
' Saving first rejects a blank name, then rejects a name already in the table, then inserts the
' row and closes the form only if the insert succeeds. Both database helpers open the shared
' ConectionBank when it is closed and close it in Finally, so each call starts from a closed
' connection. Failures go to GetError instead of propagating.
Imports System.Data.SqlClient
Public Class FrmStoreAddAttribute
    ''' <summary>
    ''' When greater than zero, the duplicate check ignores the row with this Id; the insert does
    ''' not use it.
    ''' </summary>
    Public Id As Int64 = 0
    Public NameAtt As String = ""
    Private Sub FrmStoreAddAttribute_Load(sender As Object, e As EventArgs) Handles Me.Load
        TxtName.Focus()
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If String.IsNullOrEmpty(TxtName.Text.Trim()) = True Then
                MessageBox.Show("نام ویژگی را وارد کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Exit Sub
            End If
            ' A failed check also returns True, so a database error blocks the save.
            If (ChekeDuplicate(TxtName.Text.Trim(), Id) = True) Then
                MessageBox.Show("نام ویژگی وارد شده تکراری است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Exit Sub
            End If
            If (SaveAttribute(TxtName.Text.Trim())) Then
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As String = ex.Message & vbCrLf & vbCrLf & ex.StackTrace
            GetError(st, "FrmStoreAddAttribute", "BtnSave_Click")
        End Try
    End Sub
    Private Function ChekeDuplicate(Name As String, Id As Int64) As Boolean
        Try
            Dim Count As Integer = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' With Id = 5 the SQL gains " And Id <> @Id", so row 5 is not counted as a duplicate
            ' of itself; with Id = 0 every row with that name counts.
            Using command As New SqlClient.SqlCommand("Select Count(Id) As Id From [StoreDefineAttribute] Where Name=@Name" + If(Id > 0, " And Id <> @Id", ""), ConectionBank)
                command.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                If Id > 0 Then command.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                ' The scalar count is converted to Integer; any value above zero means the name
                ' exists.
                Count = command.ExecuteScalar
            End Using
            If Count = 0 Then
                Return False
            End If
            Return True
        Catch ex As Exception
            Dim st As String = ex.Message & vbCrLf & vbCrLf & ex.StackTrace
            GetError(st, "FrmStoreAddAttribute", "ChekeDuplicate")
            ' Returning True makes the caller stop as if the name were a duplicate.
            Return True
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function
    Private Function SaveAttribute(Name As String) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Command As New SqlClient.SqlCommand("INSERT INTO [StoreDefineAttribute] ([name],[Show],[DeleteStat]) VALUES (@name,@Show,@DeleteStat)", ConectionBank)
                Command.Parameters.AddWithValue("@name", SqlDbType.NVarChar).Value = Name
                ' New attributes start with Show set and DeleteStat cleared.
                Command.Parameters.AddWithValue("@Show", SqlDbType.Bit).Value = 1
                Command.Parameters.AddWithValue("@DeleteStat", SqlDbType.Bit).Value = 0
                Command.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            Dim st As String = ex.Message & vbCrLf & vbCrLf & ex.StackTrace
            GetError(st, "FrmStoreAddAttribute", "SaveAttribute")
            ' False keeps the dialog open so the user can retry.
            Return False
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmStoreAddAttribute_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus is set again here because Load runs before the form is visible.
        TxtName.Focus()
    End Sub

    Private Sub TxtName_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtName.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Enter reuses the button handler, which ignores its sender and event arguments.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
