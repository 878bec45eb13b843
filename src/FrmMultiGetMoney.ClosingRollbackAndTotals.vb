' Backs out unsaved receipt documents when the form closes, and keeps the totals boxes under the
' grid in step with its rows. RoolBackSanad deletes, inside one committable transaction on
' ConectionBank, every check row tied to a document id and then the document itself. The
' FormClosing handler first decides whether closing may go ahead. While not editing, it gives the
' current row a document id and rolls back each row's document if LOk is "0". GetLabelMon re-sums
' five grid columns after a user deletes a row.
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    Private Sub BtnCancle_Click(sender As Object, e As EventArgs) Handles BtnCancle.Click
        Close()
    End Sub
    ''' <summary>
    ''' Returns True only when the check rows and the document row were all deleted and committed;
    ''' any exception rolls everything back and returns False.
    ''' </summary>
    Private Function RoolBackSanad(Idfac As Int64) As Boolean
        Dim trScope As New CommittableTransaction
        Try
            ' The test reads as (State = Open) = False, so the connection is opened only when it
            ' is not already open, before it is enlisted in the transaction.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(trScope)
            'delete From tbl Check
            Dim dt As New DataSet
            Dim da As New SqlDataAdapter
            ' Checks of type 12 whose Number_Type equals the document id belong to this document;
            ' their ids drive the deletes below.
            da = New SqlDataAdapter("SELECT ID FROM  Chk_Get_Pay WHERE ([Type] =12 ) AND (Number_Type = @NumberType)", DataSource) : da.SelectCommand.Parameters.AddWithValue("@NumberType", Idfac) : da.Fill(dt)
            If dt.Tables(0).Rows.Count > 0 Then
                Using cmdDelChk As SqlCommand = New SqlCommand("DELETE FROM  Chk_state WHERE ID=@ID;DELETE FROM  Chk_Id WHERE ID=@ID;DELETE FROM  Chk_Get_Pay  WHERE ID=@ID;", ConectionBank)
                    For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
                        ' Parameters are cleared after each execute, so each pass adds a fresh @Id
                        ' holding the next check id; the three deletes share it.
                        cmdDelChk.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dt.Tables(0).Rows(i).Item(0)
                        cmdDelChk.ExecuteNonQuery()
                        cmdDelChk.Parameters.Clear()
                    Next
                End Using
            End If
            dt.Dispose() : da.Dispose()
            Using CmdState As SqlCommand = New SqlCommand("DELETE FROM Get_Pay_Sanad WHERE Id=@Id", ConectionBank)
                CmdState.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Idfac
                CmdState.ExecuteNonQuery()
            End Using
            ' Commit comes only after both the checks and the document are gone, so a failure
            ' halfway leaves neither stage applied.
            trScope.Commit() : trScope.Dispose()
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            trScope.Rollback() : trScope.Dispose()
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()
            ' On failure the form is enabled again so the user can keep working.
            Enabled = True
            Return False
        End Try
    End Function
    Private Sub FrmMultiGetMoney_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With the cancel button disabled and LOk still "0", closing is refused outright.
            If Not BtnCancle.Enabled And LOk.Text = "0" Then
                e.Cancel = True
                Exit Sub
            End If
            If DGV.RowCount > 1 And LEdit.Text = "0" And ExitForm = True Then
                If MessageBox.Show("سند موردنظر ثبت نشده است آیا برای خروج مطمئن هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
            If LEdit.Text = "0" And Not e.Cancel Then
                Try
                    If DGV.Rows.Count > 0 Then
                        ' The row at RowNumber gets a document id from CreateSanad when its id is
                        ' empty or "0". The loop below then also rolls back that freshly created
                        ' document while LOk is "0".
                        If String.IsNullOrEmpty(DGV("Cln_IdSanad", RowNumber).Value) = True Or DGV("Cln_IdSanad", RowNumber).Value = "0" Then DGV("Cln_IdSanad", RowNumber).Value = CreateSanad()
                        For i As Int32 = 0 To DGV.Rows.Count - 1
                            ' The result of RoolBackSanad is not checked, and the empty Catch
                            ' swallows errors, so closing proceeds even when a rollback fails.
                            If LOk.Text = "0" And String.IsNullOrEmpty(DGV("Cln_IdSanad", i).Value) = False And Not DGV("Cln_IdSanad", i).Value = "0" Then RoolBackSanad(DGV("Cln_IdSanad", i).Value)
                        Next
                    End If
                Catch
                End Try
            End If

            If DGV.RowCount > 1 And LEdit.Text = "1" And ExitForm = True Then
                If MessageBox.Show("سند مورد ویرایش ثبت نشده است آیا برای خروج مطمئن هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoney", "FormClosing")
            e.Cancel = True
        End Try
        ' These two resets run even when closing was cancelled; ReDim with upper bound -1 leaves
        ' List_HavaleArray with zero elements.
        MultiHavaleh_savestate = False
        ReDim Preserve List_HavaleArray(-1)
    End Sub
    ''' <summary>
    ''' Fills the five totals boxes from the grid; every box shows 0 when the grid is empty or a
    ''' cell cannot be converted.
    ''' </summary>
    Private Sub GetLabelMon()
        Try
            If DGV.RowCount > 0 Then
                Dim sumMandeh As Double = 0
                Dim sumMonCash As Double = 0
                Dim sumMonHavaleh As Double = 0
                Dim sumMonChk As Double = 0
                Dim sumMonDiscount As Double = 0

                For i As Integer = 0 To DGV.RowCount - 1
                    ' Empty (Nothing) cells count as 0; a DBNull or non-numeric cell makes CDbl
                    ' throw, which lands in the Catch that zeroes all totals.
                    sumMandeh += If(DGV("Cln_Mandeh", i).Value Is Nothing, 0R, CDbl(DGV("Cln_Mandeh", i).Value))
                    sumMonCash += If(DGV("Cln_MonCash", i).Value Is Nothing, 0R, CDbl(DGV("Cln_MonCash", i).Value))
                    sumMonHavaleh += If(DGV("Cln_MonHavaleh", i).Value Is Nothing, 0R, CDbl(DGV("Cln_MonHavaleh", i).Value))
                    sumMonChk += If(DGV("Cln_MonChk", i).Value Is Nothing, 0R, CDbl(DGV("Cln_MonChk", i).Value))
                    sumMonDiscount += If(DGV("Cln_MonDiscount", i).Value Is Nothing, 0R, CDbl(DGV("Cln_MonDiscount", i).Value))
                Next

                ' Only sums longer than three characters get thousand separators. For example,
                ' 1234567 becomes "1,234,567" and 1234.5 becomes "1,235", while 500 stays "500".
                If sumMandeh.ToString.Length > 3 Then TxtMandeh.Text = Format(sumMandeh, "###,###") Else TxtMandeh.Text = sumMandeh
                If sumMonCash.ToString.Length > 3 Then TxtMonCash.Text = Format(sumMonCash, "###,###") Else TxtMonCash.Text = sumMonCash
                If sumMonHavaleh.ToString.Length > 3 Then TxtMonHavaleh.Text = Format(sumMonHavaleh, "###,###") Else TxtMonHavaleh.Text = sumMonHavaleh
                If sumMonChk.ToString.Length > 3 Then TxtMonchk.Text = Format(sumMonChk, "###,###") Else TxtMonchk.Text = sumMonChk
                If sumMonDiscount.ToString.Length > 3 Then TxtMonDiscount.Text = Format(sumMonDiscount, "###,###") Else TxtMonDiscount.Text = sumMonDiscount
            Else
                TxtMandeh.Text = 0
                TxtMonCash.Text = 0
                TxtMonHavaleh.Text = 0
                TxtMonchk.Text = 0
                TxtMonDiscount.Text = 0
            End If
        Catch
            TxtMandeh.Text = 0
            TxtMonCash.Text = 0
            TxtMonHavaleh.Text = 0
            TxtMonchk.Text = 0
            TxtMonDiscount.Text = 0
        End Try
    End Sub
    Private Sub GetKey(ByVal e As KeyEventArgs)
        ' F4 clears the transfer fields of the current row and sets its bank id to DBNull.
        If e.KeyCode = Keys.F4 Then
            Me.DGV("Cln_NameBankHavaleh", Me.DGV.CurrentRow.Index).Value = ""
            Me.DGV("Cln_MonHavaleh", Me.DGV.CurrentRow.Index).Value = 0
            Me.DGV("Cln_FollowUpNumber", Me.DGV.CurrentRow.Index).Value = 0
            Me.DGV("Cln_DescHavaleh", Me.DGV.CurrentRow.Index).Value = ""
            Me.DGV("Cln_IdBank", Me.DGV.CurrentRow.Index).Value = DBNull.Value
        End If
    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using ObjectBrash As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The header caption and the 1-based row number are drawn near the grid's right edge
            ' on every row repaint.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, ObjectBrash, DGV.Size.Width - 35, 2 + 4)
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, ObjectBrash, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DGV.UserDeletedRow
        GetLabelMon()
    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' The exit-invoice number is read with CLng, so only digits, Backspace and Tab reach the box.
    ''' </summary>
    Private Sub TxtExitFactor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtExitFactor.KeyPress
        ' Char.IsNumber also accepts digits of other scripts. The next two lines re-allow
        ' Backspace and Tab after this line marks them handled.
        If Not Char.IsNumber(e.KeyChar) Then : e.Handled = True : End If
        If e.KeyChar = ChrW(Keys.Back) Then : e.Handled = False : End If
        If e.KeyChar = ChrW(Keys.Tab) Then : e.Handled = False : End If
    End Sub

    ''' <summary>
    ''' Enter loads the invoices of the exit document typed in the box, ready for their receipts.
    ''' </summary>
    Private Sub TxtExitFactor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtExitFactor.KeyDown
        If e.KeyCode = Keys.Enter Then GetAllFactorOfThisExitFactor()
    End Sub

End Class
