' Shows the rows of Define_listMaliat in a grid, lets the user edit MinAmount, MaxAmount and
' Darsad, and writes the edits back. On form load, GetList fills the shared DataTable ds and binds
' the grid to it. The save button checks every row and then calls UPdatelistMaliat, which updates
' each row by Id inside one committable transaction. The other button replaces the whole table
' with six fixed rows the same way. Every path opens the shared ConectionBank only when needed and
' closes it afterward, and editing events filter keys and clamp values per column.
Imports System.Data.SqlClient
Imports System.Transactions
Public Class ListMaliat
    ''' <summary>
    ''' Filled by GetList and shown through its DefaultView; it is cleared before each load so rows
    ''' never pile up.
    ''' </summary>
    Dim ds As New DataTable
    Dim dv As New DataView
    Private Sub ListMaliat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetList()
    End Sub

    Private Sub GetList()
        Try
            ds.Clear()
            ' Parsed as (State = Open) = False, so the connection is opened whenever it is not
            ' already open.
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            Using CMD As New SqlCommand("select * from Define_listMaliat", ConectionBank)
                ' A timeout of 0 makes the reader wait with no time limit.
                CMD.CommandTimeout = 0
                ds.Load(CMD.ExecuteReader)
                Application.DoEvents()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' Only the columns defined on the grid are shown; none are generated from the table's
            ' fields.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = ds.DefaultView
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' The connection is closed before reporting, so a failed load never leaves it open.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListMaliat", "GetList")
        End Try
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The header label is drawn at a fixed point 40 pixels in from the grid's right edge,
            ' and each row's number is drawn at the same offset on that row; row index 0 shows
            ' "1".
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If DGV.RowCount < 1 Then
                MessageBox.Show("ردیفی مالیاتی  برای ذخیره سازی وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            For i As Integer = 0 To DGV.RowCount - 1
                ' Or evaluates all three cells; the first row with any empty cell stops the save,
                ' and the message shows the 1-based row number.
                If DGV.Item("Cln_MinAmount", i).Value Is DBNull.Value Or DGV.Item("Cln_MaxAmount", i).Value Is DBNull.Value Or DGV.Item("Cln_Darsad", i).Value Is DBNull.Value Then
                    MessageBox.Show(" وضعيت سطر شماره{ " & i + 1 & " } معلوم نيست يا به آن مقدار بدهيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            Next
            ' The form is disabled while the update runs. It stays open if the update fails, and
            ' it closes on success or on any exception.
            Me.Enabled = False
            If UPdatelistMaliat() = False Then
                Me.Enabled = True
                Exit Sub
            End If
            Me.Enabled = True
            Close()
        Catch ex As Exception
            Me.Enabled = True
            Close()
        End Try
    End Sub


    Private Function UPdatelistMaliat() As Boolean
        ' Every row update joins this one transaction, so either all edited rows are saved or,
        ' after a rollback, none are.
        Dim ST As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(ST)
            Using CMD As New SqlCommand("Update Define_listMaliat SET MinAmount=@MinAmount,MaxAmount=@MaxAmount,Darsad=@Darsad WHERE Id=@Id ", ConectionBank)
                For I As Integer = 0 To DGV.RowCount - 1
                    ' The SqlDbType passed as the second argument is replaced at once by the
                    ' assigned .Value, so each parameter takes its type from the converted Long or
                    ' Double. A cell that cannot convert throws and triggers the rollback.
                    CMD.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DGV.Item("Cln_Id", I).Value)
                    CMD.Parameters.AddWithValue("@MinAmount", SqlDbType.Float).Value = CDbl(DGV.Item("Cln_MinAmount", I).Value)
                    CMD.Parameters.AddWithValue("@MaxAmount", SqlDbType.Float).Value = CDbl(DGV.Item("Cln_MaxAmount", I).Value)
                    CMD.Parameters.AddWithValue("@Darsad", SqlDbType.Float).Value = CDbl(DGV.Item("Cln_Darsad", I).Value)
                    CMD.ExecuteNonQuery()
                    ' The one command is reused for each row, so its parameters are cleared to
                    ' avoid adding @Id and the others twice on the next pass.
                    CMD.Parameters.Clear()
                Next
            End Using
            ST.Commit()
            ST.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            Return True
        Catch ex As Exception
            ' Rollback undoes every row already updated in this call, and the function returns
            ' False so the caller keeps the form open.
            ST.Rollback()
            ST.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListMaliat", "UPdatelistMaliat")
            Return False
        End Try
    End Function

    Private Sub BtnSaveThisYear_Click(sender As Object, e As EventArgs) Handles BtnSaveThisYear.Click
        Try
            Me.Enabled = False
            If UPdatelistMaliatNewYear() Then
                MessageBox.Show("مقادیر مالیاتی سال جدید باموفقیت بروزرسانی شد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Me.Enabled = True
            ' The form closes whether or not the reset succeeded; the message appears only when it
            ' did.
            Close()
        Catch ex As Exception
            Me.Enabled = True
            Close()
        End Try
    End Sub

    Private Function UPdatelistMaliatNewYear() As Boolean
        Dim ST As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(ST)

            ' Delete and insert share one transaction, so the old rows come back if the insert
            ' fails.
            Using CMD As New SqlCommand("Delete from Define_listMaliat ", ConectionBank)
                CMD.ExecuteNonQuery()
            End Using
            ' Because the delete just emptied the table in this transaction, the IF NOT EXISTS
            ' test passes and six rows are inserted. Each MaxAmount equals the next row's
            ' MinAmount, for example 400000000 to 800000000 at Darsad 10, then 800000000 to
            ' 1000000000 at 15.
            Using CMD As New SqlCommand("IF NOT EXISTS ( SELECT id FROM Define_listMaliat ) BEGIN INSERT INTO Define_listMaliat ( [Name] ,MinAmount ,MaxAmount ,Darsad ) VALUES ( N'پله اول' ,1 ,400000000 ,0 ) ,( N'پله دوم' ,400000000 ,800000000 ,10 ) ,( N'پله سوم' ,800000000 ,1000000000 ,15 ) ,( N'پله چهارم' ,1000000000 ,1200000000 ,20 ) ,( N'پله پنجم' ,1200000000 ,1400000000 ,25 ),( N'پله ششم' ,1400000000 ,2500000000 ,30 ) END;", ConectionBank)
                CMD.ExecuteNonQuery()
            End Using

            ST.Commit()
            ST.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            Return True
        Catch ex As Exception
            ST.Rollback()
            ST.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListMaliat", "UPdatelistMaliatNewYear")
            Return False
        End Try


    End Function

    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl
    Private Sub DGV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        ' Each time a cell editor appears, it becomes txt_dgv, so the TextChanged and KeyPress
        ' handlers below follow the active editor.
        txt_dgv = e.Control
    End Sub
    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged
        Try
            ' Setting Text here fires TextChanged again, but 0 and 100 pass every check, so the
            ' repeat stops. Typing 150 in Darsad becomes 100, and a negative amount becomes 0. Any
            ' exception is ignored.
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MinAmount").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MaxAmount").Index Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then
                    txt_dgv.Text = 0
                End If
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Darsad").Index Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) > 100 Then
                    txt_dgv.Text = 100
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txt_dgv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_dgv.KeyPress
        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MinAmount").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MaxAmount").Index Then

            ' Only digits, backspace and tab get through in the amount columns; every other key is
            ' marked handled and dropped.
            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
            If e.KeyChar = vbBack Then
                e.Handled = False
            End If
            If e.KeyChar = vbTab Then
                e.Handled = False
            End If
        End If
        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Darsad").Index Then

            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
            If e.KeyChar = vbBack Then
                e.Handled = False
            End If
            If e.KeyChar = vbTab Then
                e.Handled = False
            End If
            ' In Darsad, a "." is turned into "/" only if the text has none yet. Typing "12."
            ' gives "12/", and a second "." stays blocked by the digit check above.
            If e.KeyChar = "." Then
                If InStr(txt_dgv.Text, "/") = 0 Then
                    e.Handled = False
                    e.KeyChar = "/"
                End If
            End If

        End If

    End Sub
End Class
