' Lets the user pick several goods records at once and apply one shared change to all of them. A
' key press in the name box opens the Kala_List picker in multi-select mode. The chosen ids and
' names come back through the shared AllSelectKala array and are stored as comma-separated text.
' BtnSave_Click checks that input and then calls SaveAllkala. SaveAllkala runs a single
' parameterised UPDATE on Define_kala inside a transaction and logs the action.
Imports CYVOVO.PublicFunction
Imports System.Data.SqlClient
Imports System.Transactions
Public Class FrmEditAllkala

    Private Sub FrmEditAllkala_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Ticking this box turns the active/inactive radio buttons on; SaveAllkala only writes the
    ''' Activ column while the box is ticked.
    ''' </summary>
    Private Sub ChkActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkActive.CheckedChanged
        If ChkActive.Checked = True Then
            RdoActive.Enabled = True : RdoDeactive.Enabled = True
        Else
            RdoActive.Enabled = False : RdoDeactive.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The Cashing checkbox is only usable while this box is ticked; SaveAllkala writes the Cashing
    ''' column only in that case.
    ''' </summary>
    Private Sub ChkCashingRef_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCashingRef.CheckedChanged
        If ChkCashingRef.Checked = True Then
            ChkCashing.Enabled = True
        Else
            ChkCashing.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any key typed into the name box opens the picker instead of editing the text. The picker's
    ''' selections are read from the shared AllSelectKala array. For example, items with ids 5 and 9
    ''' give TxtIdkala the text "5,9".
    ''' </summary>
    Private Sub TxtNameKala_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNameKala.KeyPress
        Using KalaList As New Kala_List
            KalaList.ChkAll.Visible = True
            KalaList.DGV.Columns("Cln_select").Visible = True
            KalaList.ShowDialog()
            Try
                If PublicFunction.AllSelectKala.Length > 0 Then
                    Dim StrIdkala As String = ""
                    Dim Strkala As String = ""
                    For i As Integer = 0 To AllSelectKala.Length - 1
                        Strkala = Strkala & AllSelectKala(i).Namekala & ","
                        StrIdkala = StrIdkala & AllSelectKala(i).IdKala & ","
                    Next
                    If StrIdkala <> "" Then
                        ' Each loop pass appends a trailing comma, so the last character is
                        ' dropped from both strings.
                        StrIdkala = StrIdkala.Remove(StrIdkala.Length - 1, 1)
                        Strkala = Strkala.Remove(Strkala.Length - 1, 1)
                    Else
                        StrIdkala = 0
                        Strkala = ""
                    End If
                    TxtIdkala.Text = StrIdkala
                    TxtNameKala.Text = Strkala
                    ' Emptying the shared array means the next time the picker opens it does not
                    ' start with this round's choices.
                    Array.Resize(AllSelectKala, 0)
                Else
                    TxtIdkala.Text = ""
                    TxtNameKala.Text = ""
                End If
                BtnSave.Focus()
            Catch ex As Exception
                ' On any failure both the shared selection and the text boxes are cleared, so a
                ' half-built id list is never saved.
                Array.Resize(AllSelectKala, 0)
                TxtIdkala.Text = ""
                TxtNameKala.Text = ""
            End Try
        End Using

    End Sub

    Private Sub TxtNameKala_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameKala.KeyDown
        If e.KeyCode = Keys.Enter Then
            ChkActive.Focus()
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Trim(TxtNameKala.Text.Trim) = "" Or Trim(TxtIdkala.Text.Trim) = "" Then
            MessageBox.Show("هیج کالایی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtNameKala.Focus()
            Return
        End If
        ' At least one change must be chosen; otherwise the SET clause in SaveAllkala would be
        ' empty.
        If (ChkActive.Checked = False And ChkCashingRef.Checked = False) Then
            MessageBox.Show("لطفا یکی از تغییرات مورد نظر را اعمال کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ChkActive.Focus()
            Return
        End If
        If SaveAllkala(TxtIdkala.Text.Trim) = True Then
            MessageBox.Show("تغییرات با موفقیت اعمال شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after the update has been committed. On any exception it rolls back and
    ''' returns False, which keeps the form open.
    ''' </summary>
    Private Function SaveAllkala(ByVal StrIdkala As String) As Boolean
        Dim objTrns As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ' Enlisting the connection ties the UPDATE to objTrns, so Commit or Rollback decides
            ' the outcome for every selected row together.
            ConectionBank.EnlistTransaction(objTrns)

            Dim strset = ""
            If ChkActive.Checked = True Then
                strset = " Activ=" & If(RdoActive.Checked = True, 0, 1)
            End If
            If ChkCashingRef.Checked Then
                ' A comma is added only when Activ was already set, so ticking both boxes gives "
                ' Activ=x, Cashing=1".
                strset = strset & If(strset <> "", ",", "") & " Cashing=" & If(ChkCashing.Checked = True, 1, 0)
            End If
            ' The id text "5,9" becomes parameters @Id0 and @Id1, producing "where Id in (
            ' @Id0,@Id1 )".
            Dim Ids() As String = StrIdkala.Split(","c)
            Dim ParamNames As New List(Of String)
            For i As Integer = 0 To Ids.Length - 1
                ParamNames.Add("@Id" & i)
            Next
            Using com As New SqlCommand("update Define_kala set " & strset & " where Id in  ( " & String.Join(",", ParamNames) & " ) ", ConectionBank)
                For i As Integer = 0 To Ids.Length - 1
                    com.Parameters.AddWithValue(ParamNames(i), Ids(i).Trim)
                Next
                com.ExecuteNonQuery()
            End Using
            objTrns.Commit()
            objTrns.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            ' The user trace entry is written only after the commit succeeds.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "ویرایش دسته جمعی کالا", "ذخیره", " کالاها :" & TxtNameKala.Text, "")
            Return True
        Catch ex As Exception
            objTrns.Rollback()
            objTrns.Dispose()
            ' The error message and stack trace are passed to GetError, tagged with the form name
            ' and "SaveAllkala".
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "SaveAllkala")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return False
        End Try
    End Function

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Closes the form without saving anything.
        Close()
    End Sub

End Class
