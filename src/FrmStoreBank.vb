' Manages the StoreBank table, where each row links a bank from Define_Bank by its id and adds a
' free-text tag. GetBankList loads the grid, and each selection change copies the current row into
' the text boxes and the BankId field. BtnNew and BtnEdit switch to an edit phase and set NewStat,
' which decides whether BtnSave calls Save (insert) or Edite (update by the grid's ClnId). After a
' successful save or delete, BtnCancel_Click restores the browse phase and GetBankList reloads.
' The bank is chosen through a picker dialog that opens when the user types in the name box.
Imports System.Data.SqlClient

Public Class FrmStoreBank

    Private Sub FrmStoreBank_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetBankList()
            ' Copies the current row into the text boxes and BankId once the grid is bound; an
            ' empty grid clears them.
            DGV_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "FrmStoreBank_Load")
        End Try
    End Sub


    Private Sub GetBankList()
        Try
            Dim dt As New DataTable
            ' A StoreBank row with no matching Define_Bank id gets a NULL BankName, while a NULL
            ' BankTag comes back as an empty string. Id is the StoreBank key that Edite and Delete
            ' use.
            Using da As New SqlClient.SqlDataAdapter("SELECT Id,BankName = ( SELECT TOP 1 n_bank FROM Define_Bank WHERE id = StoreBank.BankId ) ,isnull(BankTag,'') As BankTag ,StoreBank.BankId FROM StoreBank", DataSource)
                da.Fill(dt)
            End Using
            DGV.DataSource = dt
            dt.Dispose()
            ' Rebinding can change or drop the current row, so the text boxes and BankId are
            ' synced again.
            DGV_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "GetBankList")
        End Try
    End Sub

    ''' <summary>
    ''' Holds the chosen Define_Bank id as a string, where "" means no bank is chosen. Save refuses
    ''' to insert while it is "". It is set by selection, BtnEdit and the picker, and cleared by
    ''' BtnNew.
    ''' </summary>
    Private BankId$ = ""
    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        Try
            ' CurrentRow is Nothing when the grid has no rows, so the inputs are cleared instead
            ' of read.
            If DGV.CurrentRow Is Nothing Then
                TxtBankName.Text = ""
                TxtBankTag.Text = ""
                BankId = ""
                Exit Sub
            End If
            TxtBankName.Text = DGV.CurrentRow.Cells("ClnBankName").Value
            TxtBankTag.Text = DGV.CurrentRow.Cells("ClnBankTag").Value
            BankId = DGV.CurrentRow.Cells("ClnBankId").Value
        Catch ex As Exception
            TxtBankName.Text = ""
            TxtBankTag.Text = ""
            BankId = ""
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "DGV_SelectionChanged")
        End Try
    End Sub


    Private Sub TxtBank_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBankName.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
        ' Enter is ignored in TxtBank_KeyPress, so this is the only place where Enter is handled:
        ' it moves focus to the tag box.
        If e.KeyCode = Keys.Enter Then TxtBankTag.Focus()
    End Sub
    Private Sub TxtBank_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBankName.KeyPress
        Try
            If e.KeyChar = Chr(13) Then Exit Sub
            Using F As New bank_List
                ' The typed character becomes the picker's first search text.
                F.TxtSearch.Text = e.KeyChar
                F.LState.Text = ""
                F.BtnNewP.Enabled = True
                F.ShowDialog()
            End Using
            ' Marking the key handled keeps the typed character out of the name box, so the name
            ' only ever comes from the picker.
            e.Handled = True
            TxtBankName.Focus()
            ' After the dialog closes, a nonzero IdKala is taken as the chosen bank. Zero clears
            ' both the name and BankId, so a cancelled pick leaves nothing for Save to insert.
            If IdKala <> 0 Then
                TxtBankName.Text = Tmp_Namkala
                BankId = IdKala
                TxtBankTag.Focus()
            Else
                TxtBankName.Text = ""
                BankId = ""
            End If
        Catch ex As Exception
            TxtBankName.Text = ""
            BankId = ""
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "TxtBank_KeyPress")
        End Try
    End Sub

    Private Sub FrmStoreBank_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        BtnNew.Focus()
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            ' Draws the 1-based row number near the grid's right edge at each row's top; for
            ' example, row index 0 is labelled 1.
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub


    ''' <summary>
    ''' True after BtnNew and False after BtnEdit; BtnSave_Click uses it to choose an insert or an
    ''' update.
    ''' </summary>
    Private NewStat As Boolean = False
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        ' BtnCancel_Click reverses exactly these seven enable settings.
        GrBox1.Enabled = True
        GrBox2.Enabled = False
        BtnNew.Enabled = False
        BtnDel.Enabled = False
        BtnEdit.Enabled = False
        BtnSave.Enabled = True
        BtnCancel.Enabled = True

        TxtBankName.Text = ""
        TxtBankTag.Text = ""
        BankId = ""
        TxtBankName.Focus()
        NewStat = True
    End Sub

    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        Try
            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("سطری برای حذف انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If MessageBox.Show("آیا برای حذف بانک انتخابی مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' Deletes by the StoreBank Id of the selected row. Only on success does the form
                ' leave the edit phase and reload the list.
                If Delete(DGV.CurrentRow.Cells("ClnId").Value) Then
                    BtnCancel_Click(Nothing, Nothing)
                    GetBankList()
                End If

            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "BtnDel_Click")
        End Try
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Try
            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("سطری برای ویرایش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Reads the same cells as the selection handler; a DBNull cell throws and is logged,
            ' and the form stays in the browse phase.
            TxtBankName.Text = DGV.CurrentRow.Cells("ClnBankName").Value
            TxtBankTag.Text = DGV.CurrentRow.Cells("ClnBankTag").Value
            BankId = DGV.CurrentRow.Cells("ClnBankId").Value
            GrBox1.Enabled = True
            GrBox2.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDel.Enabled = False
            BtnSave.Enabled = True
            BtnCancel.Enabled = True
            ' BankId is taken from the selected row here, so its bank is kept unless a new one is
            ' picked.
            NewStat = False
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "BtnEdit_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Also called after a successful save or delete. It does not clear the inputs, because the
    ''' reload that follows refills them from the new current row.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        GrBox1.Enabled = False
        GrBox2.Enabled = True
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnDel.Enabled = True
        BtnSave.Enabled = False
        BtnCancel.Enabled = False
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Disables the whole form while the database call runs so a second click cannot start
            ' another save. Both the success path and the catch re-enable it.
            Me.Enabled = False

            If NewStat Then
                If Save() Then
                    BtnCancel_Click(Nothing, Nothing)
                    GetBankList()
                End If
            Else
                ' Updates whichever row is current when Save is pressed, so the selection must not
                ' move after BtnEdit_Click. With no current row, this line throws and the catch
                ' reports it.
                If Edite(DGV.CurrentRow.Cells("ClnId").Value) Then
                    BtnCancel_Click(Nothing, Nothing)
                    GetBankList()
                End If
            End If
            Me.Enabled = True


        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "BtnSave_Click")
        End Try
    End Sub

    Private Function Save() As Boolean
        Try
            ' An insert needs a bank; a message is shown and False is returned without touching
            ' the database.
            If BankId = "" Then
                MessageBox.Show("بانکی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Save = False
                Exit Function
            End If
            ' Opens the shared connection only if it is closed and closes it afterwards, in both
            ' the success and error paths, so each call leaves it closed.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd As New SqlCommand("Insert INTO  StoreBank (BankId,BankTag) VALUES (@BankId,@BankTag)", ConectionBank)
                cmd.Parameters.AddWithValue("@BankId", SqlDbType.BigInt).Value = BankId
                ' The tag is stored trimmed, so an input of spaces only is stored as an empty
                ' string.
                cmd.Parameters.AddWithValue("@BankTag", SqlDbType.NVarChar).Value = TxtBankTag.Text.Trim()
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Save = True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "Save")
            ' Returning False keeps the form in the edit phase with the inputs intact, so the user
            ' can retry.
            Save = False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites both the bank and the tag of the StoreBank row with key Id, using the same
    ''' open-and-close pattern as Save.
    ''' </summary>
    Private Function Edite(ByVal Id As Int64) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd As New SqlCommand("Update StoreBank Set BankId=@BankId,BankTag=@BankTag Where Id=@Id ", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd.Parameters.AddWithValue("@BankId", SqlDbType.NVarChar).Value = BankId
                cmd.Parameters.AddWithValue("@BankTag", SqlDbType.NVarChar).Value = TxtBankTag.Text.Trim()
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Edite = True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "Edite")
            Edite = False
        End Try
    End Function

    ''' <summary>
    ''' Removes the single StoreBank row with key Id and returns False after logging any failure.
    ''' </summary>
    Private Function Delete(ByVal Id As Int64) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd As New SqlCommand("Delete From StoreBank Where Id=@Id ", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Delete = True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreBank", "Delete")
            Delete = False
        End Try
    End Function

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Opens FrmStoreBankTag as a modal dialog and disposes it when it closes.
        Using F As New FrmStoreBankTag
            F.ShowDialog()
        End Using
    End Sub
End Class
