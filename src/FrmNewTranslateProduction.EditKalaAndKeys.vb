' Saves an edited production warehouse transfer document and handles the form's keyboard
' shortcuts. EditKala runs every database change on ConectionBank inside one
' CommittableTransaction. It clears the document's old transfer and cost rows, rewrites its
' header, re-inserts the cost links and then re-runs four warehouse movements, rolling everything
' back if any step fails or throws. GetKey maps function and navigation keys to the form's save,
' cancel, help, grid and lookup actions, and the KeyDown handler sends keys to it.
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the document id that EditKala reads. Every use parses it with CLng, so non-numeric
    ''' text throws and is handled by EditKala's Catch.
    ''' </summary>
    Public WithEvents TxtSanad As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns True only when every step has committed, and False after a rollback caused by a
    ''' failed transfer call or an exception.
    ''' </summary>
    Private Function EditKala() As Boolean
        Dim TrnScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ' Enlisting the connection lets the deletes, the update and the inserts below commit
            ' or roll back together through TrnScope.
            ConectionBank.EnlistTransaction(TrnScope)
            Dim idkala As Long = 0
            ' The old transfer rows for this document are removed first, because the AnbarToAnbar
            ' and FinalProductToAnbar calls further down rebuild the movements.
            Using dlt As New SqlCommand("DELETE  Tranlate_Anbar WHERE ProductionId=@IdSanad", ConectionBank)
                dlt.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = CLng(TxtSanad.Text)
                dlt.ExecuteNonQuery()
            End Using
            Using dlt1 As New SqlCommand("DELETE  Translate_Anbar_Sanad WHERE SanadProductionId=@IdSanad", ConectionBank)
                dlt1.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = CLng(TxtSanad.Text)
                dlt1.ExecuteNonQuery()
            End Using
            Using CmdEdit As New SqlCommand("Update Translate_ProductionAnbar_Sanad Set ManualCode=@ManualCode,IdFormul=@IdFormul,IdOneAnbar=@IdOneAnbar,IdTwoAnbar=@IdTwoAnbar,IdProduction=@IdProduction,Disc=@Disc,D_date=@D_date,MonCost=@MonCost,IdUser=@IdUser where id=" & CLng(TxtSanad.Text), ConectionBank)
                CmdEdit.Parameters.AddWithValue("@ManualCode", SqlDbType.BigInt).Value = Trim(txtManualCode.Text)
                CmdEdit.Parameters.AddWithValue("@IdFormul", SqlDbType.BigInt).Value = Trim(txtIdFormul.Text)
                CmdEdit.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                CmdEdit.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                CmdEdit.Parameters.AddWithValue("@IdProduction", SqlDbType.BigInt).Value = CmbToProAnbar.SelectedValue
                CmdEdit.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = txtDisc.Text
                CmdEdit.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                ' A user id of 0 is written to the header as NULL.
                CmdEdit.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                CmdEdit.Parameters.AddWithValue("@MonCost", SqlDbType.Money).Value = CDec(txtSumCost.Text)
                CmdEdit.ExecuteNonQuery()
            End Using
            ' Cost links are replaced as a whole set, so the delete must come before the insert to
            ' avoid keeping stale or duplicate links.
            Using CDDelete As New SqlCommand("DELETE tbl_Production_Cost WHERE IdSanadProduction=@IdSanad", ConectionBank)
                CDDelete.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = CLng(TxtSanad.Text)
                CDDelete.ExecuteNonQuery()
            End Using
            If txtIdCost.Text.Trim.Length > 0 Then
                ' txtIdCost holds dash-separated charge ids. A blank piece, such as the one in
                ' "5--7", makes CLng throw, and the whole edit then rolls back.
                Dim IdCost() As String = txtIdCost.Text.Split("-"c)
                Dim CostCode As String = ""
                For I As Integer = 0 To IdCost.Length - 1
                    ' Each id adds ",(sanad,charge,user)". With TxtSanad=12, Id_User=3 and
                    ' txtIdCost "5-7", this builds ",(12,5,3),(12,7,3)", and Substring(1) removes
                    ' the leading comma.
                    CostCode &= ",(" & CLng(TxtSanad.Text) & "," & CLng(IdCost(I)) & "," & Id_User & ")"
                Next
                Using CDInsert As New SqlCommand("INSERT INTO [tbl_Production_Cost] ([IdSanadProduction],[IdSanadCharge],[IdUser]) VALUES " & CostCode.Substring(1), ConectionBank)
                    ' A timeout of 0 lets the multi-row insert run without a time limit.
                    CDInsert.CommandTimeout = 0
                    CDInsert.ExecuteNonQuery()
                End Using
            End If
            ' Moves stock from the source warehouse to the production warehouse. Each of the four
            ' calls that follow uses the same rollback, dispose and close path on failure, so
            ' earlier deletes are undone as well.
            If AnbarToAnbar(CLng(TxtSanad.Text), CLng(cmbFromAnbar.SelectedValue), CLng(CmbToProAnbar.SelectedValue)) = False Then
                TrnScope.Rollback()
                TrnScope.Dispose()
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                Return False
            End If
            If AnbarToAnbar(CLng(TxtSanad.Text), CLng(CmbToProAnbar.SelectedValue), CLng(CmbToProAnbar.SelectedValue)) = False Then
                TrnScope.Rollback()
                TrnScope.Dispose()
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                Return False
            End If
            ' The two final-product calls run first within the production warehouse and then from
            ' it to the destination warehouse.
            If FinalProductToAnbar(CLng(TxtSanad.Text), CLng(CmbToProAnbar.SelectedValue), CLng(CmbToProAnbar.SelectedValue)) = False Then
                TrnScope.Rollback()
                TrnScope.Dispose()
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                Return False
            End If
            If FinalProductToAnbar(CLng(TxtSanad.Text), CLng(CmbToProAnbar.SelectedValue), CLng(cmbToAnbar.SelectedValue)) = False Then
                TrnScope.Rollback()
                TrnScope.Dispose()
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                Return False
            End If
            ' The commit is reached only after all four transfer calls have returned True.
            TrnScope.Commit()
            TrnScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            ' The activity is logged and the success message is shown only after the commit and
            ' after the connection is closed.
            Call TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات انبار تولید", "ویرایش", "ویرایش سند:" & CLng(TxtSanad.Text), "")
            MessageBox.Show("سند مورد نظر با موفقیت ویرایش شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            TrnScope.Rollback()
            TrnScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "EditKala")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' nextColumn and nextRow are fields that PageDown sets and Enter reads, so Enter moves
    ''' relative to the last PageDown target.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "AnbarToAnbar.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            ' Shortcuts reuse the button handlers only while the button is enabled, so a key
            ' cannot run an action the form has disabled.
            If Btnsave.Enabled = True Then Btnsave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled = True Then BtnCancel_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Next Then
            ' You pressed the <pagedown> key
            If DGV1.CurrentRow IsNot Nothing AndAlso Not DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
                nextColumn = DGV1.Columns("cln_name").Index
                nextRow = DGV1.CurrentRow.Index + 1 ' Move to the next row
                DGV1.CurrentCell = DGV1(nextColumn, nextRow) ' Set the cell
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If ((Me.flag_cell_edited = False) And InComFromKalaselect = 1) Then
                DGV1.CurrentCell = DGV1(nextColumn + 1, nextRow) 'Go to the next column
            End If
        ElseIf e.KeyCode = Keys.F9 And Not e.Control Then
            EndCostKala1()
        ElseIf e.KeyCode = Keys.F7 And Not e.Control Then
            FileAllCustomer1()
        ElseIf e.Control AndAlso e.KeyCode = Keys.F9 Then
            EndCostKala2()
        ElseIf e.Control AndAlso e.KeyCode = Keys.F7 Then
            FileAllCustomer2()
        End If
    End Sub
    Private Sub FrmNewTranslateProduction_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time the form becomes active, focus returns to the grid so the navigation keys act
        ' on it.
        DGV1.Focus()
    End Sub
    Private Sub FrmNewAnbarToAnbar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Forwards the key to GetKey, which holds all of the shortcut logic.
        GetKey(e)
    End Sub
End Class
