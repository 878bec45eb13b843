' Maintains the Define_ShivePeygiriCrm lookup table, showing its id and nam rows in a grid and
' letting the user add or rename entries. The New and Edit buttons set State, and Save then calls
' Add or Edit to match. Every save or cancel reloads the grid through getinfo. Clicking a grid row
' copies its name and id into the two text boxes, and Edit updates the row whose id is in the id
' box. Both writers share ConectionBank, open it only if needed, and close it afterwards or on
' error.
Imports System.Data.SqlClient
Public Class FrmShivePeygiri
    ''' <summary>
    ''' 0 makes Save insert a new row and any other value makes it update. Btn_New sets 0 and
    ''' Btn_Edit sets 1.
    ''' </summary>
    Public State As Integer
    ''' <summary>
    ''' Each call builds a new adapter and dataset on the DataSource value and rebinds the grid to
    ''' the freshly filled table.
    ''' </summary>
    Private Sub getinfo()
        Dim str As String = ""
        Dim Adp As New SqlClient.SqlDataAdapter
        Dim Ds As New DataSet
        str = "  select id,nam from Define_ShivePeygiriCrm"
        Adp = New SqlClient.SqlDataAdapter(str, DataSource)
        Adp.Fill(Ds, "NoSell")
        Me.DataGridView1.DataSource = Ds.Tables("NoSell")

    End Sub
    Private Sub FrmShivePeygiri_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        getinfo()
        ' Row 0 is copied into the text boxes only when the grid has more than one row.
        If Me.DataGridView1.Rows.Count > 1 Then
            TxtBox_NosellId.Clear()
            TxtBox_NosellReasonName.Clear()
            TxtBox_NosellReasonName.Text = Me.DataGridView1.Rows(0).Cells("Cln_Nam").Value.ToString
            TxtBox_NosellId.Text = Me.DataGridView1.Rows(0).Cells("Cln_Id").Value.ToString
        End If
    End Sub

    Private Sub Btn_New_Click(sender As Object, e As EventArgs) Handles Btn_New.Click
        ' Both mode buttons stay disabled until Save or Cancel, so State cannot change while the
        ' user types.
        Btn_New.Enabled = False
        Btn_Edit.Enabled = False
        TxtBox_NosellReasonName.Enabled = True
        TxtBox_NosellReasonName.Clear()
        TxtBox_NosellId.Clear()
        State = 0
    End Sub

    Private Sub Btn_Edit_Click(sender As Object, e As EventArgs) Handles Btn_Edit.Click
        Btn_Edit.Enabled = False
        Btn_New.Enabled = False
        ' The id box is left unchanged, so Edit targets whichever record was last loaded or
        ' clicked.
        TxtBox_NosellReasonName.Enabled = True
        State = 1
    End Sub
    Private Sub Add()

        Try
            ' An empty name only shows a warning, and nothing is written.
            If String.IsNullOrEmpty(TxtBox_NosellReasonName.Text) Then
                MessageBox.Show(" برای اولویت مورد نظر عنوان وارد نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("insert into Define_ShivePeygiriCrm (nam) Values(@nam)", ConectionBank)
                    cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = TxtBox_NosellReasonName.Text
                    cmd.ExecuteNonQuery()
                End Using
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End If

        Catch ex As Exception
            ' Shows the exception text and closes the connection if the failure left it open.
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    Private Sub Edit()
        Try
            If String.IsNullOrEmpty(TxtBox_NosellReasonName.Text) Then
                MessageBox.Show(" برای دلیل مورد نظر عنوان وارد نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf String.IsNullOrEmpty(TxtBox_NosellId.Text) Then
                MessageBox.Show("موردی برای ویرایش انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("Update Define_ShivePeygiriCrm Set nam=@nam WHERE Id=@id", ConectionBank)
                    cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = TxtBox_NosellReasonName.Text
                    ' The id is sent as the text box string, so it depends on the value copied
                    ' from the grid's id cell.
                    cmd.Parameters.AddWithValue("@id", TxtBox_NosellId.Text)
                    cmd.ExecuteNonQuery()
                End Using
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        TxtBox_NosellReasonName.Enabled = False
        If State = 0 Then
            Add()

        Else
            Edit()
        End If
        ' The buttons are re-enabled and the grid reloaded whatever Add or Edit did, because both
        ' report problems only through message boxes.
        Btn_Edit.Enabled = True
        Btn_New.Enabled = True
        getinfo()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Btn_Edit.Enabled = True
        Btn_New.Enabled = True
        TxtBox_NosellReasonName.Enabled = False
        ' Reloading restores the stored names, and State keeps its last value.
        getinfo()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Skips the grid's blank new row, which has no record to copy.
        If Me.DataGridView1.Rows.Count > 0 AndAlso Not Me.DataGridView1.CurrentRow.IsNewRow Then
            TxtBox_NosellId.Clear()
            TxtBox_NosellReasonName.Clear()
            TxtBox_NosellReasonName.Text = Me.DataGridView1.Rows(Me.DataGridView1.CurrentRow.Index).Cells("Cln_Nam").Value.ToString
            TxtBox_NosellId.Text = Me.DataGridView1.Rows(Me.DataGridView1.CurrentRow.Index).Cells("Cln_Id").Value.ToString
        End If
    End Sub

End Class
