Imports System.Data.SqlClient
''' <summary>
''' Adds (EDIT = 0) or edits (EDIT = 1) the goods quotas of one visitor in Define_VisitorSharekala for
''' FrmDefineVisitorSharekala: per goods a share percent or a share count, all up to the date in TxtDate (DateEXP).
''' </summary>
Public Class FrmAdd_EditVisitorSharekala
    ''' <summary>0 adds the quotas of a visitor without any, 1 edits the visitor whose name is in Tmp_OneGroup.</summary>
    Public EDIT As Integer

    ''' <summary>
    ''' Both lists are bound before EDIT is checked, so the visitor can be found in CmbHead's table
    ''' and the goods cells loaded below can match its Id strings.
    ''' </summary>
    Private Sub FrmAdd_EditVisitorSharekala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CmbHead.DisplayMember = "Nam"
            CmbHead.ValueMember = "Id"
            ' Only visitors with Activ = 0 are offered. In edit mode a visitor outside that set is
            ' not found, CmbHead stays unselected, and saving is refused.
            CmbHead.DataSource = GetTable("SELECT CAST(Id AS nvarchar(20)) AS Id ,Nam FROM Define_Visitor WHERE Activ = 0 ORDER BY Nam")
            CmbHead.SelectedIndex = -1
            Cln_Idkala.DisplayMember = "Nam"
            Cln_Idkala.ValueMember = "Id"
            Cln_Idkala.DataSource = GetTable("SELECT CAST(Id AS nvarchar(20)) AS Id ,Nam FROM Define_Kala ORDER BY Nam")
            ' A date set by the caller is kept. Only an empty box gets GetDate(0).
            If TxtDate.ThisText = "" Then TxtDate.ThisText = GetDate(0)
            If EDIT = 1 Then
                ' The visitor comes from the caller: FrmDefineVisitorSharekala puts its name in Tmp_OneGroup and its date in TxtDate.
                Dim Found = CType(CmbHead.DataSource, DataTable).Select("Nam = '" & Tmp_OneGroup.Replace("'", "''") & "'").FirstOrDefault()
                If Found IsNot Nothing Then CmbHead.SelectedValue = Found("Id")
                CmbHead.Enabled = False
                Using Da As New SqlDataAdapter("SELECT Idkala ,Darsad_share ,Number_share FROM Define_VisitorSharekala WHERE Idvisitor = @IdHead", DataSource)
                    ' With no matching visitor the query runs with 0 as the id.
                    Da.SelectCommand.Parameters.AddWithValue("@IdHead", If(Found Is Nothing, CObj(0), Found("Id")))
                    Dim Dt As New DataTable
                    Da.Fill(Dt)
                    For Each R As DataRow In Dt.Rows
                        ' Idkala is turned into text to match the goods list's ValueMember. The
                        ' two share values are shown as stored, NULL included.
                        DGV.Rows.Add(If(IsDBNull(R(0)), Nothing, R(0).ToString), R(1), R(2))
                    Next
                End Using
            End If
        Catch ex As Exception
            ' Failures are reported through GetError, and the form stays open with whatever was
            ' loaded so far.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditVisitorSharekala", "FrmAdd_EditVisitorSharekala_Load")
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
        ' Values the grid cannot show, such as a goods id missing from the Define_Kala list, are
        ' ignored rather than raising an exception dialog.
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Used for both share columns. "/" counts as the decimal point under the invariant culture, so
    ''' "7/5" gives 7.5. Nothing, DBNull and text that does not parse give 0.
    ''' </summary>
    Private Function Num(Value As Object) As Decimal
        If Value Is Nothing OrElse IsDBNull(Value) Then Return 0
        Dim D As Decimal
        If Decimal.TryParse(Value.ToString.Trim.Replace("/", "."), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, D) Then Return D
        Return 0
    End Function

    ''' <summary>Replaces the visitor's rows of Define_VisitorSharekala with the grid's rows in one transaction.</summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Tran As SqlTransaction = Nothing
        Try
            ' Commits the cell still being edited so its value is read below.
            DGV.EndEdit()
            If CmbHead.SelectedIndex < 0 Then
                MessageBox.Show("ویزیتور را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim Rows As New List(Of DataGridViewRow)
            For Each R As DataGridViewRow In DGV.Rows
                ' A row is saved only when goods are chosen. A row with shares but no goods is
                ' dropped.
                If Not R.IsNewRow AndAlso R.Cells("Cln_Idkala").Value IsNot Nothing AndAlso R.Cells("Cln_Idkala").Value.ToString <> "" Then Rows.Add(R)
            Next
            If Rows.Count = 0 Then
                MessageBox.Show("هیچ ردیفی وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If EDIT = 0 Then
                ' In add mode a visitor who already has quota rows is refused, because the delete
                ' below would replace them. Edit mode skips this check.
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM Define_VisitorSharekala WHERE Idvisitor = @IdHead", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    If CInt(Cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("این مورد قبلا تعریف شده است، از ویرایش استفاده کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End Using
            End If
            ' The delete and all inserts share one transaction, so a failing insert keeps the old
            ' quotas.
            Tran = ConectionBank.BeginTransaction()
            ' All rows of the visitor are removed, whatever their DateEXP, so rows deleted from
            ' the grid disappear.
            Using Cmd As New SqlCommand("DELETE FROM Define_VisitorSharekala WHERE Idvisitor = @IdHead", ConectionBank, Tran)
                Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                Cmd.ExecuteNonQuery()
            End Using
            For Each R As DataGridViewRow In Rows
                Using Cmd As New SqlCommand("INSERT INTO Define_VisitorSharekala (Idvisitor ,Idkala ,Darsad_share ,Number_share ,DateEXP) VALUES (@IdHead ,@C0 ,@C1 ,@C2 ,@DateEXP)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    Cmd.Parameters.AddWithValue("@C0", If(R.Cells("Cln_Idkala").Value, DBNull.Value))
                    ' An empty or blank percent is stored as NULL rather than 0. Otherwise Num
                    ' parses it, so "12/5" is stored as 12.5 and text that does not parse is
                    ' stored as 0.
                    Cmd.Parameters.AddWithValue("@C1", If(R.Cells("Cln_Darsad_share").Value Is Nothing OrElse IsDBNull(R.Cells("Cln_Darsad_share").Value) OrElse R.Cells("Cln_Darsad_share").Value.ToString.Trim = "", CObj(DBNull.Value), Num(R.Cells("Cln_Darsad_share").Value)))
                    ' The share count follows the same rule: empty gives NULL, and text that does
                    ' not parse gives 0.
                    Cmd.Parameters.AddWithValue("@C2", If(R.Cells("Cln_Number_share").Value Is Nothing OrElse IsDBNull(R.Cells("Cln_Number_share").Value) OrElse R.Cells("Cln_Number_share").Value.ToString.Trim = "", CObj(DBNull.Value), Num(R.Cells("Cln_Number_share").Value)))
                    ' Every row gets the same DateEXP, the text in TxtDate at save time.
                    Cmd.Parameters.AddWithValue("@DateEXP", TxtDate.ThisText)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Tran.Commit()
            Me.Close()
        Catch ex As Exception
            ' Tran is Nothing if the failure came before BeginTransaction, so nothing is rolled
            ' back then.
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditVisitorSharekala", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAdd_EditVisitorSharekala_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 saves directly. The handler uses neither sender nor e, so Nothing is enough.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
