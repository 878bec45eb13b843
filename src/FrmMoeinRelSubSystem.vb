Imports System.Data.SqlClient

''' <summary>
''' Kinds of receipt and payment (Define_ActivitySubSystem): a title, the moein account it posts
''' to (MoeinRefrence) and whether it serves receipts (TypeGetPay 0), payments (1) or both (NULL),
''' as FrmSubSystemList reads them. FrmSubSystemList opens it with Fnew set to add a new kind.
''' </summary>
Public Class FrmMoeinRelSubSystem

    ''' <summary>
    ''' Zero means the entry fields hold a new kind and the next save inserts it; any other value is
    ''' the Id of the row loaded by a double-click, and the save then updates that row.
    ''' </summary>
    Private IdEdit As Long = 0

    ''' <summary>TypeGetPay for a CmbType item: 0 receipt, 1 payment, NULL both.</summary>
    Public Shared Function TypeGetPay(ByVal Index As Integer) As Object
        ' Index 0 gives 0 (receipt) and 1 gives 1 (payment); index 2, or -1 when nothing is
        ' selected, gives DBNull, which is stored as both.
        If Index = 0 Or Index = 1 Then Return Index
        Return DBNull.Value
    End Function

    Private Sub FrmMoeinRelSubSystem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 2 is the "both" entry, so a new kind starts without a receipt or payment limit.
        CmbType.SelectedIndex = 2
        FillDgv()
        ' Opened from the list's "new" button: the entry fields get the focus.
        If Fnew Then Me.ActiveControl = TxtName
    End Sub

    Private Sub FillDgv()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Define_ActivitySubSystem.Id,Name,TypeGetPay,MoeinRefrence,define_coding.nam as MoeinName FROM Define_ActivitySubSystem left join define_coding on define_coding.refrence=Define_ActivitySubSystem.MoeinRefrence ORDER BY Define_ActivitySubSystem.Id", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
            Dim Heads() As String = {"کد", "عنوان", "نوع", "کد معین", "نام معین"}
            ' Headings are applied by column position, and Math.Min stops the loop early if the
            ' query returns fewer columns than there are headings.
            For i As Integer = 0 To Math.Min(Heads.Length, DGV.Columns.Count) - 1
                DGV.Columns(i).HeaderText = Heads(i)
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMoeinRelSubSystem", "FillDgv")
        End Try
    End Sub

    Private Sub TxtMoeinName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMoeinName.KeyPress
        ' Enter is let through. Any other key opens the moein picker with that character as its
        ' starting search text, and the keystroke itself is not typed into the box.
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        ' Cleared before the dialog opens, so if it is still empty afterwards both moein fields
        ' keep their previous values.
        temprefrence = ""
        Using F As New Moein_List
            F.TxtSearch.Text = e.KeyChar
            F.ShowDialog()
        End Using
        If temprefrence <> "" Then
            TxtMoeinRefrence.Text = temprefrence
            TxtMoeinName.Text = tempNameMoein
        End If
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' A negative row index is the header row, which holds no record.
        If e.RowIndex < 0 Then Exit Sub
        IdEdit = CLng(DGV.Item("Id", e.RowIndex).Value)
        TxtName.Text = DGV.Item("Name", e.RowIndex).Value.ToString
        Dim T As Object = DGV.Item("TypeGetPay", e.RowIndex).Value
        ' This reverses TypeGetPay: DBNull selects index 2, and a stored 0 or 1 selects the
        ' matching item.
        CmbType.SelectedIndex = If(T Is DBNull.Value, 2, CInt(T))
        TxtMoeinRefrence.Text = DGV.Item("MoeinRefrence", e.RowIndex).Value.ToString
        TxtMoeinName.Text = DGV.Item("MoeinName", e.RowIndex).Value.ToString
    End Sub

    Private Sub NewItem()
        ' Resetting IdEdit to 0 makes the next save an INSERT.
        IdEdit = 0
        TxtName.Text = "" : TxtMoeinName.Text = "" : TxtMoeinRefrence.Text = ""
        CmbType.SelectedIndex = 2
        TxtName.Focus()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' The name is checked after trimming, but the moein code is not trimmed; it is normally
        ' filled only by the picker.
        If TxtName.Text.Trim = "" Or TxtMoeinRefrence.Text = "" Then
            MessageBox.Show("عنوان و حساب معین را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(If(IdEdit = 0, "INSERT INTO Define_ActivitySubSystem (Name,MoeinRefrence,TypeGetPay) VALUES (@Name,@MoeinRefrence,@TypeGetPay)",
                                                       "UPDATE Define_ActivitySubSystem SET Name=@Name,MoeinRefrence=@MoeinRefrence,TypeGetPay=@TypeGetPay WHERE Id=@Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@Name", TxtName.Text.Trim)
                Cmd.Parameters.AddWithValue("@MoeinRefrence", TxtMoeinRefrence.Text)
                Cmd.Parameters.AddWithValue("@TypeGetPay", TypeGetPay(CmbType.SelectedIndex))
                ' Both statements share one parameter set; the INSERT text simply does not use
                ' @Id.
                Cmd.Parameters.AddWithValue("@Id", IdEdit)
                Cmd.ExecuteNonQuery()
            End Using
            ConectionBank.Close()
            ' The log runs before NewItem resets IdEdit, so it still records whether this save was
            ' a new kind or an edit.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انواع دریافت و پرداخت", If(IdEdit = 0, "جدید", "ویرایش"), TxtName.Text, "")
            ' When the form was opened to add a single kind, it closes after saving. Otherwise it
            ' clears the fields and reloads the grid for the next entry.
            If Fnew Then
                Me.Close()
            Else
                NewItem()
                FillDgv()
            End If
        Catch ex As Exception
            ' The connection is closed on failure so that the open-state check at the start of the
            ' next save or delete starts from a closed connection.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMoeinRelSubSystem", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        ' With no row loaded there is no Id to delete.
        If IdEdit = 0 Then Exit Sub
        If MessageBox.Show("حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("DELETE Define_ActivitySubSystem WHERE Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", IdEdit)
                Cmd.ExecuteNonQuery()
            End Using
            ConectionBank.Close()
            NewItem()
            FillDgv()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMoeinRelSubSystem", "BtnDelete_Click")
        End Try
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NewItem()
    End Sub

    Private Sub FrmMoeinRelSubSystem_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            ' The save handler does not read its arguments, so passing Nothing is enough for F2 to
            ' act like the Save button.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
