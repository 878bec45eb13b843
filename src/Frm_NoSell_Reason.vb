' Lets a user list, add, rename, activate and deactivate rows of the NoSellReason table through a
' grid, a name box and an Id box. Load_Data fills the grid, and clicking a row or moving through
' it with keys copies the current row into the boxes. New or Edit sets State and unlocks the name
' box; Save then calls Add or Edit according to State, resets State and reloads the grid. The
' change-state button works directly from the grid's current row. Every write uses the shared
' ConectionBank connection, opening it when it is not open and closing it afterwards, including on
' failure.
Imports System.Data.OleDb
Imports System.Data.SqlClient
''' <summary>
''' Screen for the NoSellReason list. The Id of the row being worked on is kept in TxtBox_NosellId,
''' and edit acts on that Id; change-state acts on the grid's current row.
''' </summary>
Public Class Frm_NoSell_Reason

    ''' <summary>
    ''' 0 means the next save inserts a new reason. 1 means it renames the row whose Id is in
    ''' TxtBox_NosellId. -1, at open and after a save or cancel, means neither was pressed and
    ''' save does nothing.
    ''' </summary>
    Public State As Integer = -1
#Region "Functions"

    ''' <summary>
    ''' Builds a fresh DataSet on each call and rebinds the grid to its NoSell table, so every
    ''' reload replaces the earlier rows. Fill opens its connection as needed and leaves it as it
    ''' found it. Other methods read cells by the grid column names Cln_Reason, Cln_IdReason and
    ''' Cln_Select, not by this query's field names.
    ''' </summary>
    Private Sub Load_Data()

        Dim Select_Cmd As String = ""
        Dim DA_Select As New SqlDataAdapter
        Dim DS_View As New DataSet

        Select_Cmd = "SELECT  reason,Id,Active FROM NoSellReason"

        DA_Select = New SqlDataAdapter(Select_Cmd, DataSource)
        DA_Select.Fill(DS_View, "NoSell")

        DGV_NoSell_Reason.DataSource = DS_View.Tables("NoSell")

    End Sub
    ''' <summary>
    ''' Shared key map for the grid and the New, Edit and change-state buttons. Escape closes the
    ''' form; F2 to F6 call New, Edit, change-state, Save and Cancel with no sender; F1 is matched
    ''' but does nothing. These calls go straight to the handlers, so the buttons' Enabled flags are
    ''' not consulted: for example, F3 sets State to 1 even while New has disabled Edit.
    ''' </summary>
    Private Sub getkey(e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
        ElseIf e.KeyCode = Keys.F2 Then
            Btn_New_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            Btn_Edit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            Btn_Delete_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            Btn_Save_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            Btn_Cancel_Click(Nothing, Nothing)
        End If
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' An Access_Form of "-1" skips both checks. An empty value, or one whose first character is 0,
    ''' shows a message and closes the form before any data loads. Otherwise the grid is filled, and
    ''' when it counts more than one row the first row's reason and Id go into the boxes, so Edit
    ''' has a target before any click.
    ''' </summary>
    Private Sub Frm_NoSell_Reason_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Access_Form = Get_Access_Form("F230")

        If Not Access_Form = "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            ElseIf Access_Form.Substring(0, 1) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If
        Load_Data()
        If DGV_NoSell_Reason.Rows.Count > 1 Then

            TxtBox_NosellId.Clear()
            TxtBox_NosellReasonName.Clear()

            TxtBox_NosellReasonName.Text = DGV_NoSell_Reason.Rows(0).Cells("Cln_Reason").Value.ToString
            TxtBox_NosellId.Text = DGV_NoSell_Reason.Rows(0).Cells("Cln_IdReason").Value.ToString
        End If

    End Sub

#End Region

#Region "Defination"

    Private Sub DGV_NoSell_Reason_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_NoSell_Reason.MouseClick
    End Sub

    ''' <summary>
    ''' Copies the grid's current row into the boxes, using CurrentRow rather than the event's row
    ''' index. This is what sets the Id that Edit later updates.
    ''' </summary>
    Private Sub DGV_NoSell_Reason_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_NoSell_Reason.CellClick

        If DGV_NoSell_Reason.Rows.Count > 0 Then

            TxtBox_NosellId.Clear()
            TxtBox_NosellReasonName.Clear()

            TxtBox_NosellReasonName.Text = DGV_NoSell_Reason.Rows(DGV_NoSell_Reason.CurrentRow.Index).Cells("Cln_Reason").Value.ToString
            TxtBox_NosellId.Text = DGV_NoSell_Reason.Rows(DGV_NoSell_Reason.CurrentRow.Index).Cells("Cln_IdReason").Value.ToString
        End If
    End Sub

#End Region

#Region "New"

    ''' <summary>
    ''' Disables Edit and change-state so that only Save or Cancel can follow. It also empties the
    ''' Id box so no selected row's Id appears tied to the new reason; Add never reads that box.
    ''' </summary>
    Private Sub Btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_New.Click

        Btn_ChangeState.Enabled = False
        Btn_Edit.Enabled = False

        TxtBox_NosellReasonName.Enabled = True

        TxtBox_NosellReasonName.Clear()
        TxtBox_NosellId.Clear()

        State = 0

    End Sub

#End Region

#Region "Cancel"

    ''' <summary>
    ''' Restores all three buttons, locks the name box and resets State so that Save does nothing.
    ''' The boxes are not refilled, so after cancelling a New the Id box stays empty until a row is
    ''' clicked or reached by key.
    ''' </summary>
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click

        Btn_ChangeState.Enabled = True
        Btn_Edit.Enabled = True
        Btn_New.Enabled = True

        TxtBox_NosellReasonName.Enabled = False
        State = -1

        Load_Data()

    End Sub

#End Region

#Region "Add New NoSell Reason"

    Private Sub Add()
        Try
            If String.IsNullOrEmpty(TxtBox_NosellReasonName.Text) Then
                MessageBox.Show(" برای دلیل مورد نظر عنوان وارد نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()

            Dim New_Id As Object = Nothing
            Using Add_NoSell_Reason As New SqlCommand("insert into NoSellReason (reason,Active) Values(@reason,@Active); SELECT SCOPE_IDENTITY()", ConectionBank)
                ' The second argument of AddWithValue is only a starting value; the Value assigned
                ' right after it is what is sent.
                Add_NoSell_Reason.Parameters.AddWithValue("@reason", SqlDbType.NVarChar).Value = TxtBox_NosellReasonName.Text
                Add_NoSell_Reason.Parameters.AddWithValue("@Active", SqlDbType.NVarChar).Value = True
                ' SCOPE_IDENTITY is read in the same command, so it returns the identity this
                ' insert produced and not one from another scope.
                New_Id = Add_NoSell_Reason.ExecuteScalar()
            End Using

            ' Copies the Id of the row just inserted into [index].
            Using Update_NoSell_Reason_Index As New SqlCommand("Update NoSellReason Set [index]=id WHERE Id=@Id", ConectionBank)
                Update_NoSell_Reason_Index.Parameters.AddWithValue("@Id", New_Id)
                Update_NoSell_Reason_Index.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            ' A failure shows the error and closes the connection.
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        End Try
    End Sub

#End Region

#Region "Update NoSell Reason"

    ''' <summary>
    ''' Renames the row whose Id is in the Id box and leaves Active and [index] untouched. Both
    ''' boxes must be non-empty. For example, after New, Cancel, Edit, typing a name and Save, the
    ''' Id box is still empty, so the "nothing selected" message appears and nothing is written.
    ''' </summary>
    Private Sub Edit()

        Try
            If String.IsNullOrEmpty(TxtBox_NosellReasonName.Text) Then
                MessageBox.Show(" برای دلیل مورد نظر عنوان وارد نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(TxtBox_NosellId.Text) Then
                MessageBox.Show("موردی برای ویرایش انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()

            Using Update_NoSell_Reason As New SqlCommand("Update NoSellReason Set reason=@reason WHERE Id=@Id", ConectionBank)
                Update_NoSell_Reason.Parameters.AddWithValue("@reason", SqlDbType.NVarChar).Value = TxtBox_NosellReasonName.Text
                ' The Id is sent as text and is converted by SQL Server when compared with Id.
                Update_NoSell_Reason.Parameters.AddWithValue("@Id", TxtBox_NosellId.Text)
                Update_NoSell_Reason.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        End Try
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' State -1 returns without touching the buttons. Otherwise each branch re-enables the button
    ''' that New or Edit had disabled. State is then reset and the grid reloaded whether Add or Edit
    ''' wrote a row or stopped at a validation message, so a rejected save must be started again
    ''' with New or Edit.
    ''' </summary>
    Private Sub Btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Save.Click
        If State = -1 Then Exit Sub
        Btn_ChangeState.Enabled = True
        TxtBox_NosellReasonName.Enabled = False
        If State = 0 Then
            Btn_Edit.Enabled = True
            Add()
        Else
            Btn_New.Enabled = True
            Edit()
        End If
        State = -1
        Load_Data()
    End Sub

#End Region

#Region "Edit"

    ''' <summary>
    ''' Unlocks the name box for the row already selected. It does not reload the boxes, so the Id
    ''' used is whatever the last click, key release or form load put there.
    ''' </summary>
    Private Sub Btn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Edit.Click

        Btn_ChangeState.Enabled = False
        Btn_New.Enabled = False

        TxtBox_NosellReasonName.Enabled = True

        State = 1

    End Sub

#End Region

#Region "Delete"

    ''' <summary>
    ''' Bound to the change-state button and to F4. Each branch asks for confirmation, runs the
    ''' update, reloads the grid and then closes the shared connection; answering No leaves the row
    ''' unchanged.
    ''' </summary>
    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ChangeState.Click
        Try

            If DGV_NoSell_Reason.RowCount <= 0 Then
                MessageBox.Show("هیچ دلیلی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Asks to deactivate when the current row is active, and to activate it otherwise. The
            ' update targets the Id of that same current row.
            If DGV_NoSell_Reason.Rows(DGV_NoSell_Reason.CurrentRow.Index).Cells("Cln_Select").Value = True Then
                Dim answer As DialogResult = MessageBox.Show("آيا مي خواهيد دلیل مورد نظر را غیر فعال نمایید؟", "سئوال", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If answer = DialogResult.No Then
                    Exit Sub
                ElseIf answer = DialogResult.Yes Then
                    If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
                    Using DeActive_NoSell_Reason As New SqlCommand("Update NoSellReason Set Active=@Active WHERE Id=@Id", ConectionBank)
                        DeActive_NoSell_Reason.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = False
                        ' The Id comes from the grid cell, not from the Id box, so this can target
                        ' a different row than Edit would.
                        DeActive_NoSell_Reason.Parameters.AddWithValue("@Id", DGV_NoSell_Reason.Rows(DGV_NoSell_Reason.CurrentRow.Index).Cells("Cln_IdReason").Value)
                        DeActive_NoSell_Reason.ExecuteNonQuery()

                    End Using

                    Load_Data()

                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                End If
            Else
                Dim answer As DialogResult = MessageBox.Show("آيا مي خواهيد دلیل مورد نظر را  فعال نمایید؟", "سئوال", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If answer = DialogResult.No Then
                    Exit Sub
                ElseIf answer = DialogResult.Yes Then
                    If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
                    Using DeActive_NoSell_Reason As New SqlCommand("Update NoSellReason Set Active=@Active WHERE Id=@Id", ConectionBank)
                        DeActive_NoSell_Reason.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = True
                        DeActive_NoSell_Reason.Parameters.AddWithValue("@Id", DGV_NoSell_Reason.Rows(DGV_NoSell_Reason.CurrentRow.Index).Cells("Cln_IdReason").Value)
                        DeActive_NoSell_Reason.ExecuteNonQuery()

                    End Using

                    Load_Data()

                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        End Try

    End Sub

#End Region

#Region "KeyDown"

    ''' <summary>
    ''' Only these four controls are routed to getkey in this class, so shortcuts work only while
    ''' one of them has focus.
    ''' </summary>
    Private Sub DGV_NoSell_Reason_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV_NoSell_Reason.KeyDown
        getkey(e)
    End Sub

    Private Sub Btn_New_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Btn_New.KeyDown
        getkey(e)
    End Sub

    Private Sub Btn_Edit_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Btn_Edit.KeyDown
        getkey(e)
    End Sub

    Private Sub Btn_ChangeState_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Btn_ChangeState.KeyDown
        getkey(e)
    End Sub

#End Region

#Region "Keyup"

    ''' <summary>
    ''' Refreshes the boxes after arrow keys move the current row. It runs on every key release, so
    ''' pressing F2 in the grid clears the boxes on key down and then refills them from the current
    ''' row on key up. State stays 0, and Add ignores the Id.
    ''' </summary>
    Private Sub DGV_NoSell_Reason_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV_NoSell_Reason.KeyUp
        If DGV_NoSell_Reason.Rows.Count > 0 Then

            TxtBox_NosellId.Clear()
            TxtBox_NosellReasonName.Clear()

            TxtBox_NosellReasonName.Text = DGV_NoSell_Reason.Rows(DGV_NoSell_Reason.CurrentRow.Index).Cells("Cln_Reason").Value.ToString
            TxtBox_NosellId.Text = DGV_NoSell_Reason.Rows(DGV_NoSell_Reason.CurrentRow.Index).Cells("Cln_IdReason").Value.ToString
        End If
    End Sub

#End Region

    Private Sub DGV_NoSell_Reason_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_NoSell_Reason.CellContentClick

    End Sub
End Class
