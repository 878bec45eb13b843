' Shows the batch label text stored in SettingProgram in a textbox when the form opens, and on
' save writes the edited text back and copies it into the shared StrLabelBatchNam value. Both
' paths use the shared ConectionBank connection, opening it only if needed and closing it
' afterwards, also on error, where the exception goes to GetError.
Imports System.Data.SqlClient
Imports System.Data
Public Class FrmDefineBatchLabel


    Private Sub GetLabel()
        Try
            Dim dtTemp As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand(" select top 1 LabelBatchNam from SettingProgram ", ConectionBank)
                dtTemp.Load(cmd.ExecuteReader)
            End Using
            ' If the table has no rows, the textbox keeps its designer text.
            If dtTemp.Rows.Count > 0 Then
                TxtBatchText.Text = dtTemp.Rows(0)("LabelBatchNam")
            End If

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactor", "GetInfoVisitor")

        End Try
    End Sub


    Private Sub FrmDefineBatchLabel_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetLabel()
        ' The title uses the shared StrLabelBatchNam value rather than the text just read, so the
        ' two can differ.
        Me.Text = "عنوان " & StrLabelBatchNam
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' With no WHERE clause, every SettingProgram row gets the new label.
            Using cmd As New SqlCommand("Update SettingProgram SET LabelBatchNam=@LabelBatchNam", ConectionBank)
                cmd.Parameters.AddWithValue("@LabelBatchNam", SqlDbType.NVarChar).Value = TxtBatchText.Text
                cmd.ExecuteNonQuery()
            End Using
            ' This line is skipped when the update throws, so the shared value changes only after
            ' a successful save.
            StrLabelBatchNam = TxtBatchText.Text
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactor", "GetInfoVisitor")
        End Try
        ' The form closes whether or not the save succeeded.
        Me.Close()
    End Sub
End Class
