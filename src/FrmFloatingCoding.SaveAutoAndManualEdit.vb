' Saves and edits floating coding records from a Windows Forms screen. Checked rows of
' DGVAutoAndFloating are written to Define_FloatingCoding by SaveAuto inside a
' CommittableTransaction. The rows go in batches of 950, and the fields Startfor, CounterFor and
' DgvCounter carry the progress between recursive calls; BtnSaveAuto_Click resets them to zero
' before each save. DisableAuto and DisableManual switch the auto and manual control groups on or
' off, and the New, Edit, Save and Cancel buttons call them. For a manual edit,
' BtnEditManual_Click sets StManual to 1 and copies the current DGVTafsil row into fields before
' GetStAuto_AutoId reads that record's stauto and AutoId from the database.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Transactions


Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception from getInfoGroup is discarded, so entering a row never shows an error.
    ''' </summary>
    Private Sub DGV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.RowEnter
        Try
            getInfoGroup(e.RowIndex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DisableManual(ByVal Flag As Boolean)
        LblManualTafsil.Enabled = Flag
        TxtTafsil.Enabled = Flag
        ' CmbRAuto is only forced off here; when Flag is True its state is left for
        ' ChkRAuto_CheckedChanged to set.
        If Flag = False Then CmbRAuto.Enabled = False
        ChkRAuto.Enabled = False
        LblCenterName.Enabled = Flag
        CmbGroup.Enabled = Flag
        LblFloatCode.Enabled = Flag
        TxtCodefloat.Enabled = Flag
    End Sub

    Private Sub DisableAuto(ByVal Flag As Boolean)
        LblAutoFloating.Enabled = Flag
        CmbOne.Enabled = Flag
        LblNameTafsil.Enabled = Flag
        TxtFloatingTafsilCode.Enabled = Flag
        TxtFloatingTafsilName.Enabled = Flag

        ' Unchecking ChkAll fires ChkAll_CheckedChanged, which clears Cln_Select on every row, so
        ' locking the auto group also drops any selection.
        If Flag = False Then ChkAll.Checked = False
        ChkAll.Enabled = Flag


        ' With Flag False the selection column becomes read-only, so rows can only be picked while
        ' the auto group is enabled.
        DGVAutoAndFloating.Columns("Cln_Select").ReadOnly = Not Flag

    End Sub

    Private Sub BtnNewAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BtnEditAuto.Enabled = False
        DisableAuto(True)
    End Sub

    Private Sub BtnEditAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditAuto.Click
        TxtFloatingTafsilName.Clear()
        TxtFloatingTafsilCode.Clear()
        BtnEditAuto.Enabled = False
        BtnSaveAuto.Enabled = True
        DisableAuto(True)
    End Sub

    ''' <summary>
    ''' Writes each selected grid row to Define_FloatingCoding under the group chosen in CmbOne,
    ''' handling at most 950 rows per transaction and calling itself for the next batch. Example
    ''' with 2001 rows (indexes 0 to 1999 saved): the first call handles 0 to 949 and stops at 950
    ''' with Startfor = 950, and the second handles 950 to 1899. The third handles 1900 to 1999 and
    ''' ends with DgvCounter = 2000, which equals Rows.Count - 1, so no further call is made.
    ''' </summary>
    Private Sub SaveAuto()
        Dim trx As New CommittableTransaction()
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            ' Enlisting makes every command below part of trx until Commit or Rollback, and the
            ' numbering subqueries on this connection see rows inserted earlier in the same batch.
            PublicFunction.ConectionBank.EnlistTransaction(trx)
            Dim str As String

            ' The upper bound Rows.Count - 2 leaves the grid's last row out of every save.
            For i As Integer = Startfor To DGVAutoAndFloating.Rows.Count - 2

                ' CounterFor counts rows in the current batch and DgvCounter the overall position;
                ' when the batch is full, Startfor records where the next call resumes.
                If CounterFor = 950 Then
                    Startfor = DgvCounter
                    CounterFor = 0
                    Exit For
                End If
                ' Only rows whose Cln_Select value is True are written, but unchecked rows still
                ' advance both counters.
                If DGVAutoAndFloating.Item("Cln_Select", i).Value = True Then
                    ' An empty group name means the row has no coding yet, so it is inserted;
                    ' otherwise it is updated in place or moved to the selected group.
                    If DGVAutoAndFloating.Item("Cln_GroupName", i).Value Is DBNull.Value Or DGVAutoAndFloating.Item("Cln_GroupName", i).Value Is Nothing Then
                        ' FloatingCoding is the next number in the group. When the group has no
                        ' rows it is the group code, then zero padding up to the group's [length],
                        ' then the digit 1; otherwise it is max(FloatingCoding)+1. For group code
                        ' 12 with length 3, Replicate gives 00, so the first row gets 12001 and
                        ' the next 12002. TafsilCode follows the same case: 001 for the first row,
                        ' otherwise the text of max(FloatingCoding)+1.
                        str = "INSERT INTO Define_FloatingCoding(TafsilName ,FloatingCoding ,FloatGroupCode ,AutoId ,StAuto ,TafsilCode) VALUES(@TafsilName ," & _
                            "(select (case when (select count(id) from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode)=0 then  " & _
                            " (select cast(@FloatGroupCode as nvarchar(max))+Replicate('0',(select [length] from Define_FloatingGroupName where Code=@FloatGroupCode )-Len(Cast(isnull(max(FloatingCoding)+1,1) as Varchar))) + Cast(isnull(max(FloatingCoding)+1,1) as Varchar) from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode) else " & _
                            "( select max(FloatingCoding)+1 from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode) end)) ,@FloatGroupCode ,@AutoId ,@StAuto ,( SELECT ( CASE WHEN ( SELECT count(id) FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) = 0 THEN ( SELECT Replicate('0', ( SELECT [length] FROM Define_FloatingGroupName WHERE Code = @FloatGroupCode ) - Len(Cast(isnull(max(FloatingCoding) + 1, 1) AS VARCHAR))) + Cast(isnull(max(FloatingCoding) + 1, 1) AS VARCHAR) FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) ELSE cast(( SELECT max(FloatingCoding) + 1 FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) as nvarchar(max)) END ) ))"


                        Using Cmd = New SqlClient.SqlCommand(str, PublicFunction.ConectionBank)

                            Cmd.Parameters.AddWithValue("@TafsilName", SqlDbType.NVarChar).Value = DGVAutoAndFloating.Item("Cln_Name", i).Value
                            Cmd.Parameters.AddWithValue("@FloatGroupCode", SqlDbType.NVarChar).Value = CmbOne.SelectedValue
                            Cmd.Parameters.AddWithValue("@AutoId", SqlDbType.NVarChar).Value = DGVAutoAndFloating.Item("Cln_IdAuto", i).Value
                            Cmd.Parameters.AddWithValue("@StAuto", SqlDbType.NVarChar).Value = DGVAutoAndFloating.Item("Cln_Type", i).Value

                            Cmd.ExecuteNonQuery()
                            Cmd.Parameters.Clear()
                        End Using

                    Else

                        ' When the row already belongs to the selected group, only the name is
                        ' updated and the existing codes are kept.
                        If DGVAutoAndFloating.Item("Cln_GroupCode", i).Value = CmbOne.SelectedValue Then
                            str = "Update  Define_FloatingCoding set TafsilName=@TafsilName where id=@Id"
                            Using Cmd = New SqlClient.SqlCommand(str, PublicFunction.ConectionBank)
                                Cmd.Parameters.AddWithValue("@TafsilName", SqlDbType.NVarChar).Value = DGVAutoAndFloating.Item("Cln_Name", i).Value
                                Cmd.Parameters.AddWithValue("@Id", DGVAutoAndFloating.Item("Cln_TblId", i).Value)
                                Cmd.ExecuteNonQuery()
                                Cmd.Parameters.Clear()
                            End Using

                        Else


                            ' When the row belongs to a different group, the old record is deleted
                            ' and a new one inserted, so the row receives a fresh code numbered
                            ' within the CmbOne group.
                            Using Cmd = New SqlClient.SqlCommand("Delete  Define_FloatingCoding  where id=@Id", PublicFunction.ConectionBank)
                                Cmd.Parameters.AddWithValue("@Id", DGVAutoAndFloating.Item("Cln_TblId", i).Value)
                                Cmd.ExecuteNonQuery()
                            End Using

                            str = "INSERT INTO Define_FloatingCoding(TafsilName ,FloatingCoding ,FloatGroupCode ,AutoId ,StAuto ,TafsilCode) VALUES(@TafsilName ," & _
                            "(select (case when (select count(id) from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode)=0 then  " & _
                              " (select cast(@FloatGroupCode as nvarchar(max))+Replicate('0',(select [length] from Define_FloatingGroupName where Code=@FloatGroupCode )-Len(Cast(isnull(max(FloatingCoding)+1,1) as Varchar))) + Cast(isnull(max(FloatingCoding)+1,1) as Varchar) from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode) else " & _
                            "( select max(FloatingCoding)+1 from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode) end)) ,@FloatGroupCode ,@AutoId ,@StAuto ,( SELECT ( CASE WHEN ( SELECT count(id) FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) = 0 THEN ( SELECT Replicate('0', ( SELECT [length] FROM Define_FloatingGroupName WHERE Code = @FloatGroupCode ) - Len(Cast(isnull(max(FloatingCoding) + 1, 1) AS VARCHAR))) + Cast(isnull(max(FloatingCoding) + 1, 1) AS VARCHAR) FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) ELSE cast(( SELECT max(FloatingCoding) + 1 FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) as nvarchar(max)) END ) ))"
                            Using Cmd = New SqlClient.SqlCommand(str, PublicFunction.ConectionBank)

                                Cmd.Parameters.AddWithValue("@TafsilName", SqlDbType.NVarChar).Value = DGVAutoAndFloating.Item("Cln_Name", i).Value
                                Cmd.Parameters.AddWithValue("@FloatGroupCode", SqlDbType.NVarChar).Value = CmbOne.SelectedValue
                                Cmd.Parameters.AddWithValue("@AutoId", SqlDbType.NVarChar).Value = DGVAutoAndFloating.Item("Cln_IdAuto", i).Value
                                Cmd.Parameters.AddWithValue("@StAuto", SqlDbType.NVarChar).Value = DGVAutoAndFloating.Item("Cln_Type", i).Value
                                Cmd.ExecuteNonQuery()
                                Cmd.Parameters.Clear()
                            End Using
                        End If
                    End If
                End If


                ' Both counters advance for every row visited, selected or not, and this count is
                ' what sizes the batch.
                CounterFor += 1
                DgvCounter += 1

            Next

            ' Each batch is committed before the next call opens its own transaction, so a later
            ' failure does not undo batches already committed.
            trx.Commit()
            trx.Dispose()
            ' A further call is made only while rows remain, that is, while DgvCounter has not
            ' reached Rows.Count - 1. The connection is closed first and reopened by the next
            ' call.
            If Startfor <= DGVAutoAndFloating.Rows.Count - 1 And DgvCounter <> DGVAutoAndFloating.Rows.Count - 1 Then
                If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                    PublicFunction.ConectionBank.Close()
                End If
                SaveAuto()
            End If

        Catch ex As Exception
            ' Only the current batch is rolled back before the error text and stack trace go to
            ' PublicFunction.GetError.
            trx.Rollback()
            trx.Dispose()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
            Call PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingGroup", "SaveRelation")

        End Try
    End Sub
    ''' <summary>
    ''' Resetting the three counters makes SaveAuto start from the first row with an empty batch;
    ''' afterwards the grid is refilled and the auto controls are locked.
    ''' </summary>
    Private Sub BtnSaveAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveAuto.Click

        BtnEditAuto.Enabled = True
        DgvCounter = 0
        CounterFor = 0
        Startfor = 0
        SaveAuto()
        FillDGVAutoAndFloating()
        DisableAuto(False)
    End Sub

    Private Sub BtnDeleteAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BtnEditAuto.Enabled = True
        DisableAuto(False)
    End Sub

    Private Sub BtnCancelAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelAuto.Click
        DisableAuto(False)
        BtnEditAuto.Enabled = True
        BtnSaveAuto.Enabled = False
    End Sub

    ''' <summary>
    ''' Each key press first checks that a definition type is chosen. Without one, the box is
    ''' cleared, a warning is shown and focus moves to CmbDefine.
    ''' </summary>
    Private Sub TxtNameSection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNameSection.KeyPress

        If CmbDefine.Text = "" Then
            TxtNameSection.Text = ""
            MessageBox.Show("لطفا ابتدا تعاریف مربوطه را برای جستجو انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbDefine.Focus()
        Else


            ' The selected index picks the list dialog to show. Indexes 3 and 4, 5 and 6, 7 and 8,
            ' and 9 and 10 share a dialog, and any other index shows none.
            If CmbDefine.SelectedIndex = 0 Then

                Using frm As New People_List
                    frm.ShowDialog()

                End Using

            ElseIf CmbDefine.SelectedIndex = 1 Then

                Using frm As New Box_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 2 Then

                Using frm As New bank_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 3 Then

                Using frm As New Sarmayeh_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 4 Then

                Using frm As New Sarmayeh_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 5 Then

                Using frm As New Amval_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 6 Then

                Using frm As New Amval_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 7 Then

                Using frm As New Charge_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 8 Then

                Using frm As New Charge_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 9 Then

                Using frm As New Daramad_List
                    frm.ShowDialog()

                End Using
            ElseIf CmbDefine.SelectedIndex = 10 Then

                Using frm As New Daramad_List
                    frm.ShowDialog()

                End Using

            End If
            ' FilterAuto runs after the dialog closes, and also when no dialog matched the index.
            FilterAuto()
        End If


    End Sub

    Private Sub CmbDefine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDefine.SelectedIndexChanged
        FilterAuto()
    End Sub

    ''' <summary>
    ''' Sets or clears Cln_Select on every grid row, including the last one, which SaveAuto skips.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged

        If ChkAll.Checked = True Then


            For i As Integer = 0 To DGVAutoAndFloating.RowCount - 1
                DGVAutoAndFloating("Cln_Select", i).Value = True


            Next
        ElseIf ChkAll.Checked = False Then

            For i As Integer = 0 To DGVAutoAndFloating.RowCount - 1
                DGVAutoAndFloating("Cln_Select", i).Value = False


            Next
        End If
    End Sub

    ''' <summary>
    ''' As with DGV, exceptions from getInfoAuto are discarded.
    ''' </summary>
    Private Sub DGVAutoAndFloating_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVAutoAndFloating.RowEnter
        Try
            getInfoAuto(e.RowIndex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewManual.Click

        TxtTafsil.Clear()
        TxtCodefloat.Clear()

        ' StManual 0 marks the manual group as entering a new record; BtnEditManual_Click sets 1
        ' for an edit.
        StManual = 0
        DisableManual(True)
        BtnSaveManual.Enabled = True


    End Sub

    ''' <summary>
    ''' Needs a current row in DGVTafsil, since every value is read from DGVTafsil.CurrentRow. The
    ''' name, code, group, id and auto id are kept as they stood before editing.
    ''' </summary>
    Private Sub BtnEditManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditManual.Click

        StManual = 1
        If PublicFunction.CheckUsedThisFloatingCoding(CLng(DGVTafsil.Item("Cln_ManualCodeTafsil", DGVTafsil.CurrentRow.Index).Value)) = 0 Then


        End If
        TafsilNameBeforeEdit = DGVTafsil.Item("Cln_ManualNameTafsil", DGVTafsil.CurrentRow.Index).Value
        TafsilCodeBeforeEdit = DGVTafsil.Item("Cln_ManualCodeTafsil", DGVTafsil.CurrentRow.Index).Value
        ManualGroupCode = DGVTafsil.Item("Cln_ManualGroupCode", DGVTafsil.CurrentRow.Index).Value
        IdForEdit = DGVTafsil.Item("Cln_Id", DGVTafsil.CurrentRow.Index).Value
        autoId = DGVTafsil.Item("Cln_AutoIdManual", DGVTafsil.CurrentRow.Index).Value
        ' Loads stauto and AutoId for the record being edited into StAutoInfo and AutoIdInfo.
        GetStAuto_AutoId(IdForEdit)

        DisableManual(True)
        BtnSaveManual.Enabled = True

    End Sub
    ''' <summary>
    ''' Reads stauto and AutoId for one Define_FloatingCoding id. If no row matches, the connection
    ''' is closed and the whole form closes. If several match, the last one read wins. Any exception
    ''' only closes the connection.
    ''' </summary>
    Private Sub GetStAuto_AutoId(ByVal TblIdTogetInfo As Long)

        Try
            Dim srtGtinfoStAuto As String = ""

            ' The id is a Long, so concatenating it gives a plain numeric literal.
            srtGtinfoStAuto = "Select stauto,AutoId  from Define_FloatingCoding where id=" & TblIdTogetInfo

            Dim Dr As SqlDataReader = Nothing

            If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()

            Using CmdGtinfoStAuto As New SqlClient.SqlCommand(srtGtinfoStAuto, PublicFunction.ConectionBank)
                Dr = CmdGtinfoStAuto.ExecuteReader
                If Not Dr.HasRows Then
                    If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                        PublicFunction.ConectionBank.Close()
                    End If
                    Me.Close()
                Else
                    While Dr.Read()

                        StAutoInfo = Dr("stauto")
                        AutoIdInfo = Dr("AutoId")

                    End While
                End If
            End Using

            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If

        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        End Try
    End Sub

    Private Sub BtnCancelManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelManual.Click
        DisableManual(False)
        BtnSaveManual.Enabled = False
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        DisableOne(False)
        BtnSave.Enabled = False
    End Sub

    Private Sub BtnSelectedCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectedCancel.Click
        DisableSelectedFloating(False)
        BtnSelectedSave.Enabled = False
    End Sub

    ''' <summary>
    ''' CmbRAuto is usable only while ChkRAuto is checked.
    ''' </summary>
    Private Sub ChkRAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkRAuto.CheckedChanged
        CmbRAuto.Enabled = ChkRAuto.Checked
    End Sub

End Class
