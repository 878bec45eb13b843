Imports System.Data.SqlClient
''' <summary>
''' Services sold on invoices (Define_Service): name and account code.
''' </summary>
Public Class DefineService
    Inherits DefineSingleTable

    Public Sub New()
        ' Besides the edited name and account code, the query loads Id, which BtnEdit_Click reads
        ' into EditId.
        MyBase.New("F20", "SELECT Id ,Nam ,refrence FROM Define_Service ORDER BY Nam", "DefineService")
        InitializeComponent()
    End Sub

    Protected Overrides Sub ShowFields(Rw As DataRowView)
        TxtNam.Text = If(IsDBNull(Rw("Nam")), "", Rw("Nam").ToString)
        TxtRefrence.Text = If(IsDBNull(Rw("refrence")), "", Rw("refrence").ToString)
    End Sub

    Protected Overrides Function Save() As Boolean
        Try
            If TxtNam.Text.Trim = "" Then
                MessageBox.Show("نام خدمت را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNam.Focus()
                Return False
            End If
            ' The shared connection is opened only if needed and is left open.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_Service (Nam ,refrence) VALUES (@Nam ,@refrence)", "UPDATE Define_Service SET Nam = @Nam ,refrence = @refrence WHERE Id = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@Nam", TxtNam.Text.Trim)
                ' A blank account code is saved as NULL rather than as an empty string.
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrence.Text.Trim = "", CObj(DBNull.Value), TxtRefrence.Text.Trim))
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineService", "Save")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A new service starts with both the name and the account code empty.
    ''' </summary>
    Protected Overrides Sub ClearFields()
        TxtNam.Text = ""
        TxtRefrence.Text = ""
    End Sub

    Protected Overrides Sub EnableOwnFields(Flag As Boolean)
        TxtNam.Enabled = Flag
        TxtRefrence.Enabled = Flag
    End Sub

    Protected Overrides Sub FocusFirst()
        TxtNam.Focus()
    End Sub
End Class
