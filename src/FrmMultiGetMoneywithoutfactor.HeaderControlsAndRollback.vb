' Handles the header fields, the payment-source options, closing and rollback for a form that
' records several money receipts in a grid. Each lookup box opens a list dialog seeded with the
' key just typed, then reads the choice back from the shared Tmp_Namkala and IdKala values into a
' name box and a hidden id box. Enter moves focus from the date to visitor, receiver, driver and
' then the grid. On closing, RoolBackSanad deletes each voucher the grid still holds unless LOk
' marks the work as confirmed.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Partial Public Class FrmMultiGetMoneywithoutfactor
    Inherits System.Windows.Forms.Form

#Region "Click"

    Private Sub BtnCancle_Click(sender As Object, e As EventArgs) Handles BtnCancle.Click
        Close()
    End Sub

#End Region

#Region "TextBox"

    Private Sub TxtVisitor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVisitor.KeyPress
        ' Enter is let through so the KeyDown handler can move focus instead of opening the
        ' dialog.
        If (e.KeyChar = ChrW(Keys.Enter)) Then Exit Sub
        Using frm As New Visitor_List()
            ' The typed character becomes the dialog's first search text. Setting e.Handled
            ' afterwards keeps it out of the box, so the box only ever holds a name chosen from
            ' the list.
            frm.TxtSearch.Text = e.KeyChar
            frm.BtnNewP.Enabled = True
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtVisitor.Focus()
        ' A blank Tmp_Namkala after the dialog closes clears both the name and the id, so the two
        ' boxes never disagree.
        If Tmp_Namkala <> "" Then
            TxtVisitor.Text = Tmp_Namkala
            TxtIdVisitor.Text = IdKala
        Else
            TxtVisitor.Text = ""
            TxtIdVisitor.Text = ""
        End If
    End Sub

    Private Sub TxtReciverName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtReciverName.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then Exit Sub
        Using frm As New Reciver_List()
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtReciverName.Focus()
        If Tmp_Namkala <> "" Then
            TxtIdReciver.Text = IdKala
            TxtReciverName.Text = Tmp_Namkala
        Else
            TxtIdReciver.Text = ""
            TxtReciverName.Text = ""
        End If
    End Sub

    Private Sub TxtDriverName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDriverName.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then Exit Sub
        Using frm As New Driver_List()
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtDriverName.Focus()
        If Tmp_Namkala <> "" Then
            TxtIdDriver.Text = IdKala
            TxtDriverName.Text = Tmp_Namkala
        Else
            TxtIdDriver.Text = ""
            TxtDriverName.Text = ""
        End If
    End Sub

#End Region

#Region "KeyDown"

    Private Sub FarsiDate1_KeyDowned(sender As Object, e As KeyEventArgs) Handles FarsiDate1.KeyDowned
        If e.KeyCode = Keys.Enter Then
            TxtVisitor.Focus()
        End If
    End Sub

    Private Sub TxtVisitor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVisitor.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtReciverName.Focus()
        End If
    End Sub

    Private Sub TxtReciverName_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtReciverName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtDriverName.Focus()
        End If
    End Sub

    Private Sub TxtDriverName_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDriverName.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGV.Focus()
        End If
    End Sub

#End Region

#Region "Checked"

    ''' <summary>
    ''' The box lookup can be used only while this option is checked. Unchecking disables it but
    ''' keeps any value already chosen.
    ''' </summary>
    Private Sub ChkBox_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBox.CheckedChanged
        If ChkBox.Checked Then
            TxtBox.Enabled = True
            Exit Sub
        End If
        TxtBox.Enabled = False
    End Sub

    Private Sub ChkBank_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBank.CheckedChanged
        If ChkBank.Checked Then
            TxtBank.Enabled = True
            Exit Sub
        End If
        TxtBank.Enabled = False
    End Sub

#End Region

#Region "TextBox.KeyPress"

    Private Sub TxtBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBox.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then Exit Sub
        Using frm As New Box_List()
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtBox.Focus()
        If Tmp_Namkala <> "" Then
            TxtIdBox.Text = IdKala
            TxtBox.Text = Tmp_Namkala
        Else
            TxtIdBox.Text = ""
            TxtBox.Text = ""
        End If
    End Sub

    Private Sub TxtBank_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBank.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then Exit Sub
        Using frm As New bank_List()
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtBank.Focus()
        ' Unlike the other lookups, the bank also needs a non-zero IdKala. A name with id 0 clears
        ' both boxes.
        If (Tmp_Namkala <> "" And IdKala <> 0) Then
            TxtIdBank.Text = IdKala
            TxtBank.Text = Tmp_Namkala
        Else
            TxtIdBank.Text = ""
            TxtBank.Text = ""
        End If
    End Sub

#End Region

#Region "Rool Back"

    ''' <summary>
    ''' Removes voucher Idfac and its linked check records inside one distributed transaction. It
    ''' returns True on commit, and False after a rollback and a logged error.
    ''' </summary>
    Private Function RoolBackSanad(Idfac As Long) As Boolean

        Dim Tran As New Transactions.CommittableTransaction()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' The connection is enlisted so every delete below commits or rolls back as one unit.
            ConectionBank.EnlistTransaction(Tran)
            Dim Dst4 As New DataSet
            Dim da4 As New SqlClient.SqlDataAdapter
            ' Finds check rows of type 12 whose Number_Type points at this voucher. The query runs
            ' through the adapter on dataSource, not on the enlisted connection.
            da4 = New SqlDataAdapter("SELECT ID FROM  Chk_Get_Pay WHERE ([Type] =12 ) AND (Number_Type = @Idfac)", dataSource)
            da4.SelectCommand.Parameters.AddWithValue("@Idfac", Idfac)
            da4.Fill(Dst4)
            If Dst4.Tables(0).Rows.Count > 0 Then
                ' One batch per check ID removes its rows from Chk_state, Chk_Id and Chk_Get_Pay,
                ' in that order.
                Using Cmd As New SqlCommand("DELETE FROM  Chk_state WHERE ID=@ID;DELETE FROM  Chk_Id WHERE ID=@ID;DELETE FROM  Chk_Get_Pay  WHERE ID=@ID;", ConectionBank)
                    For i As Integer = 0 To Dst4.Tables(0).Rows.Count - 1
                        Cmd.Parameters.AddWithValue("@Id", GetType(Long)).Value = Dst4.Tables(0).Rows(i).Item(0)
                        Cmd.ExecuteNonQuery()
                        ' Clearing is needed because the next pass adds @Id again, and the command
                        ' must not carry two parameters with that name.
                        Cmd.Parameters.Clear()
                    Next
                End Using
            End If
            Dst4.Dispose()
            da4.Dispose()
            ' The voucher row itself is deleted only after its check rows are gone.
            Using Cmd As New SqlCommand("DELETE FROM Get_Pay_Sanad WHERE Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", GetType(Long)).Value = Idfac
                Cmd.ExecuteNonQuery()
            End Using
            Tran.Commit()
            Tran.Dispose()

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            ' Any failure undoes all deletes done so far and closes the connection before the
            ' error is logged.
            Tran.Rollback()
            Tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoneywithoutfactor", "RoolBackSanad")
            Return False
        End Try
    End Function

#End Region

#Region "Form"

    Private Sub FrmMultiGetMoneywithoutfactor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While the cancel button is disabled and LOk is "0", the close is refused.
        If BtnCancle.Enabled = False And LOk.Text = "0" Then
            e.Cancel = True
            Exit Sub
        End If

        ' Cleanup runs only when LEdit is "0". Forms opened for editing close without touching
        ' vouchers.
        If LEdit.Text = "0" Then
            If DGV.Rows.Count > 0 Then

                ' The row at RowNumber gets a voucher id from CreateSanad if its id is empty or
                ' "0".
                If String.IsNullOrEmpty(DGV.Item("Cln_IdSanad", RowNumber).Value) = True Or DGV.Item("Cln_IdSanad", RowNumber).Value = "0" Then
                    DGV.Item("Cln_IdSanad", RowNumber).Value = CreateSanad()
                End If

                For i As Integer = 0 To DGV.Rows.Count - 1
                    ' Each row with a real id is rolled back while LOk is "0". For example, ids
                    ' "15", "0" and "" roll back only 15. Because the check comes after
                    ' CreateSanad, the new id from the line above is rolled back too.
                    ' RoolBackSanad's result is not checked.
                    If LOk.Text = "0" And String.IsNullOrEmpty(DGV.Item("Cln_IdSanad", i).Value) = False And DGV.Item("Cln_IdSanad", i).Value <> "0" Then
                        RoolBackSanad(DGV.Item("Cln_IdSanad", i).Value)
                    End If
                Next
            End If
        End If

    End Sub

#End Region

#Region "Key F4"
    Private Sub GetKey(e As KeyEventArgs)
        If e.KeyCode = Keys.F4 Then
            ' F4 empties the transfer fields of the current row, setting the texts to "" and the
            ' amount, follow-up number and bank id to 0.
            DGV.Item("Cln_NameBankHavaleh", DGV.CurrentRow.Index).Value = ""
            DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value = 0
            DGV.Item("Cln_FollowUpNumber", DGV.CurrentRow.Index).Value = 0
            DGV.Item("Cln_DescHavaleh", DGV.CurrentRow.Index).Value = ""
            DGV.Item("Cln_IdBank", DGV.CurrentRow.Index).Value = 0
        End If
    End Sub
#End Region

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

End Class
