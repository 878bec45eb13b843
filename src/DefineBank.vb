Imports System.Data.SqlClient
''' <summary>
''' Bank accounts (Define_Bank): bank, branch, account number, holder and account code; a new account starts
''' with no money and today's date.
''' </summary>
Public Class DefineBank
    Inherits DefineSingleTable

    Public Sub New()
        ' Besides the form code and the form name, the base class gets the query for the list. The
        ' query selects exactly the columns that ShowFields reads, and rows are ordered by bank
        ' name.
        MyBase.New("F35", "SELECT Id ,n_bank ,shobeh ,number_n ,nam ,refrence FROM Define_Bank ORDER BY n_bank", "DefineBank")
        InitializeComponent()
    End Sub

    Protected Overrides Sub ShowFields(Rw As DataRowView)
        ' Each column that is DBNull is shown as an empty box, so ToString is never called on a
        ' null value.
        TxtN_bank.Text = If(IsDBNull(Rw("n_bank")), "", Rw("n_bank").ToString)
        TxtShobeh.Text = If(IsDBNull(Rw("shobeh")), "", Rw("shobeh").ToString)
        TxtNumber_n.Text = If(IsDBNull(Rw("number_n")), "", Rw("number_n").ToString)
        TxtNam.Text = If(IsDBNull(Rw("nam")), "", Rw("nam").ToString)
        TxtRefrence.Text = If(IsDBNull(Rw("refrence")), "", Rw("refrence").ToString)
    End Sub

    Protected Overrides Function Save() As Boolean
        Try
            ' Only the bank name is required. The branch, number, holder and code may be left
            ' blank.
            If TxtN_bank.Text.Trim = "" Then
                MessageBox.Show("نام بانک را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtN_bank.Focus()
                Return False
            End If
            ' The shared connection is opened only if it is not already open, and it is left open
            ' afterwards.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The form's State picks the statement: 0 inserts, and anything else updates the row
            ' whose Id is EditId. The insert fills AllMoney and the table's own State column with
            ' 0.
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_Bank (n_bank ,shobeh ,number_n ,nam ,refrence ,AllMoney ,State ,D_Date) VALUES (@n_bank ,@shobeh ,@number_n ,@nam ,@refrence ,0 ,0 ,@D_Date)", "UPDATE Define_Bank SET n_bank = @n_bank ,shobeh = @shobeh ,number_n = @number_n ,nam = @nam ,refrence = @refrence WHERE Id = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@n_bank", TxtN_bank.Text.Trim)
                Cmd.Parameters.AddWithValue("@shobeh", TxtShobeh.Text.Trim)
                Cmd.Parameters.AddWithValue("@number_n", TxtNumber_n.Text.Trim)
                Cmd.Parameters.AddWithValue("@nam", TxtNam.Text.Trim)
                ' A blank account code is stored as NULL, not as an empty string. CObj gives both
                ' branches of If the type Object.
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrence.Text.Trim = "", CObj(DBNull.Value), TxtRefrence.Text.Trim))
                ' This value is used only by the INSERT text; the UPDATE never changes the stored
                ' date.
                Cmd.Parameters.AddWithValue("@D_Date", GetDate(0).ToString)
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            ' On failure, the message, stack trace, class and method are passed to GetError, and
            ' False is returned.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineBank", "Save")
            Return False
        End Try
    End Function

    Protected Overrides Sub ClearFields()
        TxtN_bank.Text = ""
        TxtShobeh.Text = ""
        TxtNumber_n.Text = ""
        TxtNam.Text = ""
        TxtRefrence.Text = ""
    End Sub

    Protected Overrides Sub EnableOwnFields(Flag As Boolean)
        TxtN_bank.Enabled = Flag
        TxtShobeh.Enabled = Flag
        TxtNumber_n.Enabled = Flag
        TxtNam.Enabled = Flag
        TxtRefrence.Enabled = Flag
    End Sub

    Protected Overrides Sub FocusFirst()
        TxtN_bank.Focus()
    End Sub
End Class
