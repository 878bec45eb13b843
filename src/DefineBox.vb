Imports System.Data.SqlClient
''' <summary>
''' Cash boxes (Define_Box): name and account code; a new box starts with no money and today's date.
''' </summary>
Public Class DefineBox
    Inherits DefineSingleTable

    Public Sub New()
        ' The list query reads only Id, nam and refrence, ordered by name, which are the columns
        ' ShowFields uses.
        MyBase.New("F36", "SELECT Id ,nam ,refrence FROM Define_Box ORDER BY nam", "DefineBox")
        InitializeComponent()
    End Sub

    Protected Overrides Sub ShowFields(Rw As DataRowView)
        TxtNam.Text = If(IsDBNull(Rw("nam")), "", Rw("nam").ToString)
        TxtRefrence.Text = If(IsDBNull(Rw("refrence")), "", Rw("refrence").ToString)
    End Sub

    Protected Overrides Function Save() As Boolean
        Try
            ' The box name is the only required field.
            If TxtNam.Text.Trim = "" Then
                MessageBox.Show("نام صندوق را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNam.Focus()
                Return False
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' State 0 inserts a box with AllMoney 0 and the current date. Any other State updates
            ' the name and code of the row whose Id is EditId.
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_Box (nam ,refrence ,AllMoney ,D_Date) VALUES (@nam ,@refrence ,0 ,@D_Date)", "UPDATE Define_Box SET nam = @nam ,refrence = @refrence WHERE Id = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@nam", TxtNam.Text.Trim)
                ' A blank code becomes NULL. CObj lets DBNull and the string share the Object
                ' type.
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrence.Text.Trim = "", CObj(DBNull.Value), TxtRefrence.Text.Trim))
                ' Only the INSERT text references @D_Date and only the UPDATE references @Id, but
                ' both parameters are always added.
                Cmd.Parameters.AddWithValue("@D_Date", GetDate(0).ToString)
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            ' Errors are reported through GetError with the class and method names, and Save
            ' returns False.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineBox", "Save")
            Return False
        End Try
    End Function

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
