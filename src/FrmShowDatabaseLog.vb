' This is a form for viewing the database update log, filtering it by status and running the
' database update scripts. LoadData reads DB_UpdateLog through an adapter on DataSource.
' GetCurrentVersion and DelLog share the ConectionBank connection, opening it only when needed and
' closing it again on both paths. The status combo's index is passed straight to LoadData as its
' filter code. BtnUpdate_Click clears the log, runs UpdateEngine, then refreshes the grid, the
' version shown and the error badge on FrmMain.
Imports System.Data.SqlClient
Public Class FrmShowDatabaseLog
    Private Sub FrmShowDatabaseLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SetupFilter()
            ' Index 2 selects only failed entries, matching the combo's initial selection.
            LoadData(2)
            GetCurrentVersion()
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmDatabaseOptimization", "FrmShowDatabaseLog_Load")
        End Try
    End Sub

    Private Sub LoadData(ByVal Status As Integer)
        Try
            Dim TblLog As New DataTable
            Dim Sql = "SELECT ScriptVersion, Status, ErrorMessage FROM DB_UpdateLog "
            Dim SqlStatus As String
            ' Index 0 adds no filter and index 1 shows SUCCESS rows. Index 2 and any other value,
            ' including -1, show FAILED rows.
            Select Case Status
                Case 1
                    SqlStatus = "Where Status='SUCCESS'"
                Case 0
                    SqlStatus = ""
                Case Else
                    SqlStatus = "Where Status='FAILED'"
            End Select
            ' Each filter fragment starts with Where, and Sql ends in a space, so concatenating
            ' them gives valid SQL. Newest entries come first.
            Using Da As New SqlClient.SqlDataAdapter(Sql + SqlStatus + " ORDER BY Id DESC", DataSource)
                Da.Fill(TblLog)
            End Using
            DgvLog.SuspendLayout()
            DgvLog.DataSource = TblLog.DefaultView
            DgvLog.ResumeLayout()
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmDatabaseOptimization", "LoadData")
        End Try
    End Sub
    Private Sub SetupFilter()
        CmbStatus.Items.Clear()
        CmbStatus.Items.Add("همه")
        CmbStatus.Items.Add("موفق")
        CmbStatus.Items.Add("ناموفق")
        ' Setting the index raises SelectedIndexChanged, which already calls LoadData with 2.
        CmbStatus.SelectedIndex = 2
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        LoadData(CmbStatus.SelectedIndex)
    End Sub

    Private Sub DGV3_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DgvLog.RowPostPaint
        Using b = New SolidBrush(DgvLog.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a 1-based row number 40 pixels inside the grid's right edge, so row index 0 is
            ' labeled 1.
            e.Graphics.DrawString((e.RowIndex + 1), DgvLog.DefaultCellStyle.Font, b,
                                  e.RowBounds.Location.X + DgvLog.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Public Sub GetCurrentVersion()
        Dim CurentVersion As Integer = 0
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' ISNULL turns the MAX of an empty table into 0. If the query fails, the catch leaves
            ' CurentVersion at 0, and 0 is what gets shown.
            Using SQLComandVersion = New SqlCommand("SELECT ISNULL(MAX(VersionNumber),0) FROM DB_Version", ConectionBank)
                CurentVersion = Convert.ToInt32(SQLComandVersion.ExecuteScalar())
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()


        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try

        TxtShowVersion.Text = "    ورژن فعلی دیتابیس :" + CurentVersion.ToString
    End Sub
    ''' <summary>
    ''' Errors are passed on to the caller, but the shared connection is closed on both paths.
    ''' </summary>
    Private Sub DelLog()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Removes every log row, so after an update the grid lists only entries from that run.
            Using Cmd As New SqlCommand("Delete DB_UpdateLog", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Throw
        End Try
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStatus.SelectedIndexChanged
        Try
            ' Any error raised while reloading is ignored here.
            If CmbStatus.SelectedItem IsNot Nothing And CmbStatus.SelectedIndex > -1 Then
                LoadData(CmbStatus.SelectedIndex)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Async Sub BtnUpdate_Click(sender As Object, e As EventArgs) Handles BtnUpdate.Click
        Try
            ' Disabling the whole form blocks further input while the awaited update runs. Both
            ' the normal path and the catch turn it back on.
            Enabled = False
            DelLog()
            Dim updateEngine As New UpdateEngine
            Await updateEngine.RunUpdatesAsync(True)
            ' The assignment reloads the grid only if the index actually changes. The explicit
            ' LoadData call refreshes the grid even when 2 was already selected.
            CmbStatus.SelectedIndex = 2
            LoadData(2)
            Dim CurrentVersion = Await updateEngine.GetCurrentVersionAsync()
            Dim ErrorCount = Await updateEngine.GetDatabaseErrorCountAsync()
            ' Example: with 3 errors, the refresh button shows 3 and the log button gets a suffix
            ' of (3). With no errors, both labels are reset.
            If ErrorCount > 0 Then
                FrmMain.BtnRefresh.Text = ErrorCount
            FrmMain.BtnDBOptimization.Text = "نمایش لاگ دیتابیس"
            FrmMain.BtnDBOptimization.Text &= " (" & ErrorCount.ToString & ")"
            Else
                FrmMain.BtnRefresh.Text = ""
                FrmMain.BtnDBOptimization.Text = "نمایش لاگ دیتابیس"
            End If
            ' The update button is disabled only when the database version equals the highest
            ' version among the engine's scripts.
            If CurrentVersion = updateEngine.GetScripts().Max(Function(x) x.Version) Then
                MessageBox.Show("ورژن دیتابیس با موفقیت به اخرین نسخه بروزرسانی شد", "کاربر گرامی")
                BtnUpdate.Enabled = False
            End If
            Application.DoEvents()
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmDatabaseOptimization", "LoadData")

        End Try
    End Sub
End Class
