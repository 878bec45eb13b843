' Lets a user switch polling on or off and store a public address and a per-customer address in a
' single-row DefinePolling table. On load the form checks the F242 access string, makes sure the
' table exists, then reads the stored row into the controls. Saving inserts the row when the table
' is empty and otherwise updates it, then closes the form. All database work shares the
' ConectionBank connection: each method opens it when needed and closes it afterwards, also on
' failure.
Imports System.Data.SqlClient
Public Class FrmPollSetting

    Private Sub FrmPollSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Access_Form = Get_Access_Form("F242")
        ' A value of "-1" skips both checks, while an empty string or a first character of 0
        ' closes the form before any database work.
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show(("حق دسترسی برای شما تعیین نشده است"), "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show(("حق دسترسی به این بخش برای شما مسدود شده است"), "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' The table must exist before GetData selects from it. Unchecking first means a stored
        ' Active value of True raises CheckedChanged, which enables GrBoxPoll.
        Create_Table_DefinePolling()
        ChKPool.Checked = False
        GetData()
    End Sub

    Private Sub GetData()
        Try
            Dim dtDefinePoll As New DataTable
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using command As New SqlClient.SqlCommand("Select * From DefinePolling", ConectionBank)
                dtDefinePoll.Load(command.ExecuteReader())
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Only the first row is read, and with an empty table the controls keep their defaults
            ' of unchecked and empty text.
            If dtDefinePoll.Rows.Count > 0 Then
                ChKPool.Checked = dtDefinePoll.Rows(0)("Active")
                TxtPublicUrl.Text = dtDefinePoll.Rows(0)("PublicUrl")
                TxtPriviteUrl.Text = dtDefinePoll.Rows(0)("PrivteUrl")
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmPollSetting", "GetData")
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub ChKPool_CheckedChanged(sender As Object, e As EventArgs) Handles ChKPool.CheckedChanged
        GrBoxPoll.Enabled = ChKPool.Checked
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Saving is blocked only when polling is on and both addresses are blank. Polling on with
        ' just the public address filled saves, and polling off with both blank also saves.
        If ChKPool.Checked = True And TxtPublicUrl.Text.Trim = "" And TxtPriviteUrl.Text.Trim = "" Then
            MessageBox.Show(("در صورت فعال سازی نظرسنجی یکی از فیدهای (عمومی و یا بر اساس مشتری) را کامل کنید"), "کاربرگرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Disabling the form stops a second click while the command runs, and the form closes
            ' only if SavePoll returns True.
            Me.Enabled = False
            If SavePoll() = True Then
                Me.Close()
            End If
            Me.Enabled = True
        End If
    End Sub

    Private Function SavePoll() As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' With no rows an insert creates the single row; otherwise the update has no WHERE
            ' clause, so every row gets the same values.
            Using command As New SqlClient.SqlCommand("If (Select Count(Id) FROM DefinePolling )=0 insert into DefinePolling ( [Active] ,[PublicUrl] , [PrivteUrl] ) Values ( @Active , @PublicUrl , @PrivteUrl ) Else UPDATE DefinePolling Set [Active]=@Active , [PublicUrl]=@PublicUrl , [PrivteUrl]=@PrivteUrl", ConectionBank)
                command.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = ChKPool.Checked
                command.Parameters.AddWithValue("@PublicUrl", SqlDbType.BigInt).Value = TxtPublicUrl.Text.Trim
                command.Parameters.AddWithValue("@PrivteUrl", SqlDbType.Float).Value = TxtPriviteUrl.Text.Trim
                command.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmPollSetting", "SavePoll")
            Me.Enabled = True
            Return False
        End Try
    End Function

    Public Sub Create_Table_DefinePolling()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The existence test looks for any column of a table named DefinePolling, so the
            ' create runs only on first use.
            Using comand As New SqlClient.SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DefinePolling' ) BEGIN CREATE TABLE [dbo].[DefinePolling] ([Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY,[Active] [bit] NULL,[PublicUrl] [nvarchar](Max) NULL ,[PrivteUrl] [nvarchar](Max) NULL) END", ConectionBank)
                comand.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub

    Private Sub BtnNewPolling_Click(sender As Object, e As EventArgs) Handles BtnNewPolling.Click
        ' Opens a fixed web address in the default browser.
        Process.Start("https://docs.google.com/forms/u/0/")
    End Sub
End Class
