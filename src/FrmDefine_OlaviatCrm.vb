' Lists the priority entries of Define_OlaviatCrm in a grid and adds or renames them. New or Edit
' sets State and unlocks the name box. Save then inserts or updates by State and reloads the grid.
' Selecting a grid row copies its id and name into the text boxes, and Edit works on that id.
Imports System.Data.SqlClient
Public Class FrmDefine_OlaviatCrm
    ''' <summary>
    ''' Zero means Save inserts and any other value means it updates. An Integer field starts at
    ''' zero, so Save before any New or Edit click inserts.
    ''' </summary>
    Public State As Integer
    Private Sub getinfo()
        Dim str As String = ""
        Dim adp As New SqlDataAdapter
        Dim ds As New DataSet
        str = "  select id,nam,[desc] from Define_OlaviatCrm"
        ' The adapter opens and closes its own connection from DataSource. The grid must have
        ' Cln_Id and Cln_Nam columns bound to id and nam, because the row handlers read those
        ' names.
        adp = New SqlClient.SqlDataAdapter(str, DataSource)
        adp.Fill(ds, "NoSell")
        DataGridView1.DataSource = ds.Tables("NoSell")
    End Sub
    Private Sub FrmDefine_OlaviatCrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call getinfo()
        ' When the table is empty, the boxes keep their designer text and the id stays blank.
        If DataGridView1.Rows.Count > 0 Then
            TxtBox_NosellId.Clear()
            TxtBox_NosellReasonName.Clear()

            TxtBox_NosellReasonName.Text = Convert.ToString(DataGridView1.Rows(0).Cells("Cln_Nam").Value)
            TxtBox_NosellId.Text = Convert.ToString(DataGridView1.Rows(0).Cells("Cln_Id").Value)
        End If
    End Sub
    Private Sub Btn_New_Click(sender As Object, e As EventArgs) Handles Btn_New.Click
        Btn_New.Enabled = False
        Btn_Edit.Enabled = False
        TxtBox_NosellReasonName.Enabled = True
        TxtBox_NosellReasonName.Clear()
        ' Clearing the id means a later Edit would stop at its missing-id check until a row is
        ' picked again.
        TxtBox_NosellId.Clear()
        State = 0
    End Sub
    Private Sub Btn_Edit_Click(sender As Object, e As EventArgs) Handles Btn_Edit.Click
        Btn_Edit.Enabled = False
        Btn_New.Enabled = False
        TxtBox_NosellReasonName.Enabled = True
        State = 1
    End Sub
    Private Sub Add()
        Try
            If String.IsNullOrEmpty(TxtBox_NosellReasonName.Text) Then
                MessageBox.Show(" برای اولویت مورد نظر عنوان وارد نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            ' Opening only when not already open avoids an exception on a connection that is
            ' already open; ConectionBank is shared with the rest of the program.
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Using cmd As New SqlClient.SqlCommand("insert into Define_OlaviatCrm (nam) Values(@nam)", ConectionBank)
                ' The Value set after AddWithValue replaces the enum argument, so the box's text
                ' is what is sent.
                cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = TxtBox_NosellReasonName.Text
                cmd.ExecuteNonQuery()
            End Using
            ' Zero is ConnectionState.Closed, so only a connection that is not closed gets closed.
            If ConectionBank.State = 0 Then
            Else
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ' A failure shows the error and closes the connection; Btn_Save_Click still
            ' reloads the grid.
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ConectionBank.State = 0 Then
            Else
                ConectionBank.Close()
            End If
        End Try
    End Sub
    Private Sub Edit()
        Try
            If String.IsNullOrEmpty(TxtBox_NosellReasonName.Text) Then
                MessageBox.Show(" برای دلیل مورد نظر عنوان وارد نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            ' The id comes from a selected grid row or the first row on load; New clears it.
            If String.IsNullOrEmpty(TxtBox_NosellId.Text) Then
                MessageBox.Show("موردی برای ویرایش انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Using cmd As New SqlClient.SqlCommand("Update Define_OlaviatCrm Set nam=@nam WHERE Id=@id", ConectionBank)
                cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = TxtBox_NosellReasonName.Text
                ' The id is passed as text, and SQL Server converts it when comparing with Id.
                cmd.Parameters.AddWithValue("@id", TxtBox_NosellId.Text)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = 0 Then
            Else
                ConectionBank.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ConectionBank.State = 0 Then
            Else
                ConectionBank.Close()
            End If
        End Try
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        ' Save always locks the box, re-enables the buttons and reloads the grid, even when Add or
        ' Edit stopped on a warning. The user must press New or Edit again to retype. State is not
        ' reset, so the next Save repeats the same mode.
        TxtBox_NosellReasonName.Enabled = False
        If State = 0 Then
            Call Add()
        Else
            Call Edit()
        End If
        Btn_Edit.Enabled = True
        Btn_New.Enabled = True
        getinfo()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Btn_Edit.Enabled = True
        Btn_New.Enabled = True
        TxtBox_NosellReasonName.Enabled = False
        ' Reloading drops nothing from the database. It only refreshes the grid, and the text
        ' boxes keep any typed text.
        getinfo()
    End Sub
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If DataGridView1.Rows.Count > 0 Then
            TxtBox_NosellId.Clear()
            TxtBox_NosellReasonName.Clear()

            ' CurrentRow is used rather than e.RowIndex, so a header click reloads the row that is
            ' already current.
            TxtBox_NosellReasonName.Text = Convert.ToString(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Cln_Nam").Value)
            TxtBox_NosellId.Text = Convert.ToString(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Cln_Id").Value)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
