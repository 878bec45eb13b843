Imports System.Data.SqlClient

''' <summary>
''' The chart of accounts (Define_Coding): group, kol and moein accounts with their names. A group
''' (idKol, Idmoein and IdTafsil 0) is either balance-sheet (StateTaraz) or profit and loss
''' (StateSodZyan); FrmSodorPrimaryAndEnd opens this form when no group is classified, since the
''' closing entry needs it.
''' </summary>
Public Class Frm_SarFasl

    Private Dt As New DataTable

    ''' <summary>A group row: idKol, Idmoein and IdTafsil are all 0 or empty.</summary>
    Public Shared Function IsGroupRow(ByVal IdKol As Object, ByVal IdMoein As Object, ByVal IdTafsil As Object) As Boolean
        ' If(..., "") turns Nothing into "", DBNull.ToString also gives "", and Val of "" is 0, so
        ' missing codes count as 0; for example idKol "3" gives 3 and the row is not a group,
        ' while 0, "" or DBNull in all three gives True.
        Return Val(If(IdKol, "").ToString) = 0 And Val(If(IdMoein, "").ToString) = 0 And Val(If(IdTafsil, "").ToString) = 0
    End Function

    Private Sub Frm_SarFasl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' IdTafsil comes back as text with NULL turned into "0", and the two flags come back
            ' as BIT, so the grid shows them as check boxes with NULL read as unticked.
            Using Da As New SqlDataAdapter("SELECT Id,refrence,Nam,Idgroup,idKol,Idmoein,IdTafsil=cast(isnull(IdTafsil,0) AS NVARCHAR(50)),StateTaraz=cast(isnull(StateTaraz,0) AS BIT),StateSodZyan=cast(isnull(StateSodZyan,0) AS BIT) FROM Define_Coding ORDER BY Idgroup,idKol,Idmoein,refrence", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt.DefaultView
            ' The headers are matched by position to the query's columns; the empty first one is
            ' for the hidden Id, and Math.Min keeps the loop inside the columns that exist.
            Dim Heads() As String = {"", "کد حساب", "نام حساب", "گروه", "کل", "معین", "تفصیل", "ترازنامه ای", "سود و زیانی"}
            For i As Integer = 0 To Math.Min(Heads.Length, DGV.Columns.Count) - 1
                DGV.Columns(i).HeaderText = Heads(i)
            Next
            DGV.Columns("Id").Visible = False
            ' The code columns are locked; Nam and the two flags stay editable, and these three
            ' are the only columns BtnSave writes back.
            For Each c As String In {"refrence", "Idgroup", "idKol", "Idmoein", "IdTafsil"}
                DGV.Columns(c).ReadOnly = True
            Next
            DGV.Columns("Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "کدینگ حساب", "ورود", "", "")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_SarFasl", "Frm_SarFasl_Load")
        End Try
    End Sub

    ''' <summary>The flags belong to groups only, and a group takes one of the two.</summary>
    Private Sub DGV_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGV.CellBeginEdit
        Dim Col As String = DGV.Columns(e.ColumnIndex).Name
        If Col = "StateTaraz" Or Col = "StateSodZyan" Then
            Dim R As DataRowView = CType(DGV.Rows(e.RowIndex).DataBoundItem, DataRowView)
            ' Cancelling the edit keeps the flag boxes of every non-group row as they were loaded.
            If Not IsGroupRow(R("idKol"), R("Idmoein"), R("IdTafsil")) Then e.Cancel = True
        End If
    End Sub

    Private Sub DGV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGV.CurrentCellDirtyStateChanged
        ' A check box edit is otherwise committed only when the cell is left; committing at once
        ' raises CellValueChanged on the click itself, so the other flag clears immediately.
        If DGV.IsCurrentCellDirty Then DGV.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub DGV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        If e.RowIndex < 0 Then Exit Sub
        Dim Col As String = DGV.Columns(e.ColumnIndex).Name
        Dim R As DataRowView = CType(DGV.Rows(e.RowIndex).DataBoundItem, DataRowView)
        ' At most one flag stays true: ticking StateTaraz on a group that had StateSodZyan clears
        ' StateSodZyan, and the reverse; unticking leaves the other flag alone, so a group may
        ' have neither.
        If Col = "StateTaraz" AndAlso CBool(R("StateTaraz")) Then R("StateSodZyan") = False
        If Col = "StateSodZyan" AndAlso CBool(R("StateSodZyan")) Then R("StateTaraz") = False
    End Sub

    Private Sub Filter()
        ' Quotes are doubled for the RowFilter expression, so typing ab'c filters on ab''c and
        ' matches the text ab'c.
        Dim S As String = TxtSearch.Text.Trim.Replace("'", "''")
        ' The name matches anywhere, the code only as a prefix; Convert lets LIKE work on the code
        ' column whatever its type.
        Dim F As String = If(S = "", "", "(Nam LIKE '%" & S & "%' OR Convert(refrence, 'System.String') LIKE '" & S & "%')")
        ' This test looks at idKol and Idmoein only, and it is joined to the search condition with
        ' AND when a search text is present.
        If ChkGroupOnly.Checked Then F &= If(F = "", "", " AND ") & "Convert(idKol, 'System.String') IN ('0','') AND Convert(Idmoein, 'System.String') IN ('0','')"
        Dt.DefaultView.RowFilter = F
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Filter()
    End Sub

    Private Sub ChkGroupOnly_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGroupOnly.CheckedChanged
        Filter()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        DGV.EndEdit()
        Dim T As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(T)
            ' GetChanges returns Nothing when no row was modified, so the loop then runs over an
            ' empty array and the commit sends no statements.
            Dim Changed As DataTable = Dt.GetChanges(DataRowState.Modified)
            For Each R As DataRow In If(Changed Is Nothing, New DataRow() {}, Changed.Select())
                Using Cmd As New SqlCommand("UPDATE Define_Coding SET Nam=@Nam,StateTaraz=@StateTaraz,StateSodZyan=@StateSodZyan WHERE Id=@Id", ConectionBank)
                    Cmd.Parameters.AddWithValue("@Nam", R("Nam"))
                    Cmd.Parameters.AddWithValue("@StateTaraz", If(CBool(R("StateTaraz")), 1, 0))
                    Cmd.Parameters.AddWithValue("@StateSodZyan", If(CBool(R("StateSodZyan")), 1, 0))
                    Cmd.Parameters.AddWithValue("@Id", R("Id"))
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            T.Commit()
            T.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' AcceptChanges runs only after the commit, so a failed save leaves the rows modified
            ' and the next save sends them again.
            Dt.AcceptChanges()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "کدینگ حساب", "ویرایش", "", "")
            MessageBox.Show("تغییرات ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            T.Rollback()
            T.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_SarFasl", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_SarFasl_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
