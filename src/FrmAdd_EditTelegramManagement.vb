Imports System.Data.SqlClient
''' <summary>
''' Adds (EDIT = 0) or edits (EDIT = 1) the Telegram rules of one user (TelegramManagement rows with Type_User 1) for
''' FrmTelegramManagement: section, activity, message text, whether it is sent, a second recipient and whether the
''' user gets it too, one row each. GetTelegram_Bot reads the active rows at login.
''' </summary>
Public Class FrmAdd_EditTelegramManagement
    ''' <summary>0 adds the rules of a user without any, 1 edits the user whose name is in Tmp_OneGroup.</summary>
    Public EDIT As Integer

    ''' <summary>
    ''' Both lists are bound before EDIT is checked, so the user can be found in CmbHead's table and
    ''' the owner cells loaded below can match its Id strings.
    ''' </summary>
    Private Sub FrmAdd_EditTelegramManagement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CmbHead.DisplayMember = "Nam"
            CmbHead.ValueMember = "Id"
            CmbHead.DataSource = GetTable("SELECT CAST(Id AS nvarchar(20)) AS Id ,Nam FROM Define_User ORDER BY Nam")
            ' No user starts selected, and BtnSave_Click refuses to save while the index is still
            ' -1.
            CmbHead.SelectedIndex = -1
            Cln_IdUserOwner.DisplayMember = "Nam"
            Cln_IdUserOwner.ValueMember = "Id"
            ' The owner column gets its own table of the same users. A cell value that matches
            ' none of these Id strings raises DGV.DataError.
            Cln_IdUserOwner.DataSource = GetTable("SELECT CAST(Id AS nvarchar(20)) AS Id ,Nam FROM Define_User ORDER BY Nam")
            If EDIT = 1 Then
                ' The user comes from the caller: FrmTelegramManagement puts its name in Tmp_OneGroup.
                Dim Found = CType(CmbHead.DataSource, DataTable).Select("Nam = '" & Tmp_OneGroup.Replace("'", "''") & "'").FirstOrDefault()
                If Found IsNot Nothing Then CmbHead.SelectedValue = Found("Id")
                CmbHead.Enabled = False
                Using Da As New SqlDataAdapter("SELECT Section ,Type_Activity ,Text_Message ,ActiveSend ,IdUserOwner ,SendToUser FROM TelegramManagement WHERE IdUser = @IdHead AND Type_User = 1", DataSource)
                    ' With no matching user the query runs with 0 as the id.
                    Da.SelectCommand.Parameters.AddWithValue("@IdHead", If(Found Is Nothing, CObj(0), Found("Id")))
                    Dim Dt As New DataTable
                    Da.Fill(Dt)
                    For Each R As DataRow In Dt.Rows
                        ' The cells follow the select's column order. NULL flags load as
                        ' unchecked. IdUserOwner is turned into text so it matches the owner
                        ' list's ValueMember, and a NULL owner leaves the cell empty.
                        DGV.Rows.Add(R(0), R(1), R(2), Not IsDBNull(R(3)) AndAlso CBool(R(3)), If(IsDBNull(R(4)), Nothing, R(4).ToString), Not IsDBNull(R(5)) AndAlso CBool(R(5)))
                    Next
                End Using
            End If
        Catch ex As Exception
            ' Failures are reported through GetError, and the form stays open with whatever was
            ' already loaded.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditTelegramManagement", "FrmAdd_EditTelegramManagement_Load")
        End Try
    End Sub

    ''' <summary>Ids are read as text, so the grid's lists match whatever numeric type the table uses.</summary>
    Private Function GetTable(Sql As String) As DataTable
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

    Private Sub DGV_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV.DataError
        ' Cell values the grid cannot show or convert, such as an owner id missing from the list,
        ' are ignored instead of raising an exception dialog.
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Reads "/" as the decimal point under the invariant culture, so "12/5" gives 12.5. Nothing,
    ''' DBNull and text that does not parse give 0.
    ''' </summary>
    Private Function Num(Value As Object) As Decimal
        If Value Is Nothing OrElse IsDBNull(Value) Then Return 0
        Dim D As Decimal
        If Decimal.TryParse(Value.ToString.Trim.Replace("/", "."), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, D) Then Return D
        Return 0
    End Function

    ''' <summary>Replaces the user's rows of TelegramManagement with the grid's rows in one transaction.</summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Tran As SqlTransaction = Nothing
        Try
            ' Commits the cell still being edited so the loop below sees its value.
            DGV.EndEdit()
            If CmbHead.SelectedIndex < 0 Then
                MessageBox.Show("کاربر را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim Rows As New List(Of DataGridViewRow)
            For Each R As DataGridViewRow In DGV.Rows
                ' Only rows with a non-empty section are saved. The new-entry row and rows without
                ' a section are dropped.
                If Not R.IsNewRow AndAlso R.Cells("Cln_Section").Value IsNot Nothing AndAlso R.Cells("Cln_Section").Value.ToString <> "" Then Rows.Add(R)
            Next
            If Rows.Count = 0 Then
                MessageBox.Show("هیچ ردیفی وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If EDIT = 0 Then
                ' In add mode a user who already has Type_User 1 rows is refused, because the
                ' delete below would overwrite them. Edit mode skips this check because replacing
                ' is intended.
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM TelegramManagement WHERE IdUser = @IdHead AND Type_User = 1", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    If CInt(Cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("این مورد قبلا تعریف شده است، از ویرایش استفاده کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End Using
            End If
            ' The delete and all inserts share one transaction, so a failing insert leaves the old
            ' rows in place.
            Tran = ConectionBank.BeginTransaction()
            ' Every Type_User 1 row of the user is removed first, so rows deleted from the grid
            ' disappear and no row is stored twice.
            Using Cmd As New SqlCommand("DELETE FROM TelegramManagement WHERE IdUser = @IdHead AND Type_User = 1", ConectionBank, Tran)
                Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                Cmd.ExecuteNonQuery()
            End Using
            For Each R As DataGridViewRow In Rows
                Using Cmd As New SqlCommand("INSERT INTO TelegramManagement (IdUser ,Section ,Type_Activity ,Text_Message ,ActiveSend ,IdUserOwner ,SendToUser ,Type_User) VALUES (@IdHead ,@C0 ,@C1 ,@C2 ,@C3 ,@C4 ,@C5 ,1)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    ' Empty text cells are stored as empty strings, not NULL.
                    Cmd.Parameters.AddWithValue("@C0", If(R.Cells("Cln_Section").Value, "").ToString)
                    Cmd.Parameters.AddWithValue("@C1", If(R.Cells("Cln_Type_Activity").Value, "").ToString)
                    Cmd.Parameters.AddWithValue("@C2", If(R.Cells("Cln_Text_Message").Value, "").ToString)
                    ' An unset check box is saved as False.
                    Cmd.Parameters.AddWithValue("@C3", CBool(If(R.Cells("Cln_ActiveSend").Value, False)))
                    ' With no owner chosen, the column is saved as NULL.
                    Cmd.Parameters.AddWithValue("@C4", If(R.Cells("Cln_IdUserOwner").Value, DBNull.Value))
                    Cmd.Parameters.AddWithValue("@C5", CBool(If(R.Cells("Cln_SendToUser").Value, False)))
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Tran.Commit()
            ' The form closes only after the commit. On any error it stays open with the grid as
            ' entered.
            Me.Close()
        Catch ex As Exception
            ' Tran is still Nothing when the failure came before BeginTransaction, for example in
            ' the count check, so then there is nothing to roll back.
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditTelegramManagement", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAdd_EditTelegramManagement_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 saves directly. The handler uses neither sender nor e, so passing Nothing is
            ' enough.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
