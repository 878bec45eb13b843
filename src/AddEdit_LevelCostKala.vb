Imports System.Data.SqlClient
''' <summary>
''' Adds a price level (EDIT = 0: a new Define_CostLevel row) or edits one (EDIT = 1: the level whose id the
''' caller puts in LId and whose name in Tmp_TwoGroup), with its goods prices in Define_KalaCostLevel, for
''' DefineLevelCostKala. In edit mode the caller shows ChkAddNew ticked: goods may then be added to the level.
''' </summary>
Public Class AddEdit_LevelCostKala
    ''' <summary>0 adds a level, 1 edits the level LId.</summary>
    Public EDIT As Integer

    ''' <summary>
    ''' Loads the goods list for the grid's combo column, and in edit mode the level's current rows.
    ''' </summary>
    Private Sub AddEdit_LevelCostKala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Define_Kala.Activ = 0 is an active item, as DefineLevelCostKala lists them.
            Cln_Idkala.DisplayMember = "Nam"
            Cln_Idkala.ValueMember = "Id"
            ' Id is cast to text because the rows below are added with IdKala.ToString. A combo
            ' cell's value must match the ValueMember type of its list, or the grid raises
            ' DataError.
            Cln_Idkala.DataSource = GetTable("SELECT CAST(Id AS nvarchar(20)) AS Id ,Nam FROM Define_Kala WHERE Activ = 0 ORDER BY Nam")
            If EDIT = 1 Then
                TxtLevel.Text = Tmp_TwoGroup
                Using Da As New SqlDataAdapter("SELECT IdKala ,CostKala FROM Define_KalaCostLevel WHERE IdLevel = @IdLevel", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@IdLevel", Val(LId.Text))
                    Dim Dt As New DataTable
                    Da.Fill(Dt)
                    For Each R As DataRow In Dt.Rows
                        ' Each saved goods row is added with its stored price.
                        DGV.Rows.Add(R("IdKala").ToString, R("CostKala"))
                    Next
                End Using
                ' When editing, the empty new row is offered only while ChkAddNew is ticked. In
                ' add mode the grid keeps its designer setting until the box changes.
                DGV.AllowUserToAddRows = ChkAddNew.Checked
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_LevelCostKala", "AddEdit_LevelCostKala_Load")
        End Try
    End Sub

    Private Sub ChkAddNew_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAddNew.CheckedChanged
        ' In add mode rows can always be added, whatever the box shows.
        DGV.AllowUserToAddRows = ChkAddNew.Checked Or EDIT = 0
    End Sub

    Private Function GetTable(Sql As String) As DataTable
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

    Private Sub DGV_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV.DataError
        ' Swallows cell errors instead of throwing. For example, a saved IdKala whose item is no
        ' longer active is not in the combo list.
        e.ThrowException = False
    End Sub

    Private Function Num(Value As Object) As Decimal
        Dim D As Decimal
        ' A null cell or unparsable text gives 0, and thousands commas are removed first. For
        ' example, "12,500" gives 12500.
        If Value IsNot Nothing AndAlso Decimal.TryParse(Value.ToString.Trim.Replace(",", ""), D) Then Return D
        Return 0
    End Function

    ''' <summary>Saves the level name and replaces its goods rows with the grid's rows, in one transaction.</summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Tran As SqlTransaction = Nothing
        Try
            ' Commits the cell still being edited so its value is read below.
            DGV.EndEdit()
            If TxtLevel.Text.Trim = "" Then
                MessageBox.Show("نام سطح قیمت را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtLevel.Focus()
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The duplicate-name check runs before the transaction. When editing, ID <> @Id
            ' excludes the level itself, so keeping its own name passes.
            Using Cmd As New SqlCommand("SELECT COUNT(*) FROM Define_CostLevel WHERE [Name] = @Name AND ID <> @Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Name", TxtLevel.Text.Trim)
                Cmd.Parameters.AddWithValue("@Id", If(EDIT = 1, Val(LId.Text), 0))
                If CInt(Cmd.ExecuteScalar()) > 0 Then
                    MessageBox.Show("این سطح قیمت قبلا تعریف شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End Using
            ' Every later command is given Tran, since SqlClient requires commands on a connection
            ' with a pending local transaction to carry it.
            Tran = ConectionBank.BeginTransaction()
            Dim IdLevel As Object
            If EDIT = 1 Then
                IdLevel = Val(LId.Text)
                Using Cmd As New SqlCommand("UPDATE Define_CostLevel SET [Name] = @Name WHERE ID = @Id", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@Name", TxtLevel.Text.Trim)
                    Cmd.Parameters.AddWithValue("@Id", IdLevel)
                    Cmd.ExecuteNonQuery()
                End Using
            Else
                ' The INSERT and SELECT SCOPE_IDENTITY run in one batch, so ExecuteScalar returns
                ' the new level's id. That id then keys the goods rows.
                Using Cmd As New SqlCommand("INSERT INTO Define_CostLevel ([Name]) VALUES (@Name) SELECT SCOPE_IDENTITY()", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@Name", TxtLevel.Text.Trim)
                    IdLevel = Cmd.ExecuteScalar()
                End Using
            End If
            ' All goods rows of the level are deleted and then rewritten from the grid, so a row
            ' removed from the grid is gone after saving. In add mode this deletes nothing.
            Using Cmd As New SqlCommand("DELETE FROM Define_KalaCostLevel WHERE IdLevel = @IdLevel", ConectionBank, Tran)
                Cmd.Parameters.AddWithValue("@IdLevel", IdLevel)
                Cmd.ExecuteNonQuery()
            End Using
            For Each R As DataGridViewRow In DGV.Rows
                ' Skips the placeholder new row and rows where no goods item was picked. The same
                ' item entered twice is inserted twice.
                If R.IsNewRow OrElse R.Cells("Cln_Idkala").Value Is Nothing Then Continue For
                Using Cmd As New SqlCommand("INSERT INTO Define_KalaCostLevel (IdKala ,IdLevel ,CostKala) VALUES (@IdKala ,@IdLevel ,@CostKala)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@IdKala", R.Cells("Cln_Idkala").Value)
                    Cmd.Parameters.AddWithValue("@IdLevel", IdLevel)
                    Cmd.Parameters.AddWithValue("@CostKala", Num(R.Cells("Cln_CostKala").Value))
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Tran.Commit()
            Me.Close()
        Catch ex As Exception
            ' Undoes the level and goods writes if the transaction had started. The form stays
            ' open with the grid as entered.
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_LevelCostKala", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub AddEdit_LevelCostKala_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
