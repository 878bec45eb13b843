Imports System.Data.SqlClient
Partial Public Class FrmDarsadCostKala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows of the pricing grid; setDtKalaColumns builds its columns and Fill_Dgv its rows.
    ''' </summary>
    Private DtKala As New DataTable

    Private Sub RefreshBank()
        Try
            ' Columns must exist first, since Fill_Dgv fills DtKala rows by these column names.
            ' Both calls catch their own errors, so a failure in the first still lets Fill_Dgv
            ' run.
            setDtKalaColumns()
            Fill_Dgv()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "RefreshBank")
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts as the status bar lists them. Each button runs only while it is enabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Kalaoghimat.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 and F3 call the click handlers directly with Nothing arguments, so those handlers
            ' must not read sender or e.
            If BtnSave.Enabled = True Then BtnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled = True Then BtnCancel_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnDel.Enabled = True Then BtnDel.PerformClick()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 has no enabled check. It rebuilds DtKala and the grid from the database, which
            ' discards unsaved edits, and it closes the form if no pricing rows exist.
            RefreshBank()
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnAdvance.Enabled = True Then BtnAdvance.PerformClick()
        End If
    End Sub

    Private Sub Fill_Cmb_TwoGroup(ByVal IdOne As Long)
        Try
            Dim DT As New DataTable
            ' Lists only the second-level groups under IdOne, sorted by name. An IdOne with none
            ' leaves the combo bound to an empty table.
            Using Dta As New SqlDataAdapter("SELECT Id, NamTwo FROM Define_TwoGroup WHERE IdOne = @IdOne ORDER BY NamTwo", DataSource)
                Dta.SelectCommand.Parameters.AddWithValue("@IdOne", IdOne)
                Dta.Fill(DT)
            End Using
            cmbTwoGroup.DataSource = DT
            cmbTwoGroup.DisplayMember = "NamTwo"
            cmbTwoGroup.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "Fill_Cmb_TwoGroup")
        End Try
    End Sub
End Class
