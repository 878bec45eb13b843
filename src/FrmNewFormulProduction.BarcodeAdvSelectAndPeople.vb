' Handles grid events, Enter-key navigation and item or person selection for the production
' formula form. Data moves between methods through shared fields on PublicFunction. The Kala_List
' and People_List dialogs leave their picks in AllSelectKala, Tmp_Namkala and IdKala, and the
' handlers here read those fields right after ShowDialog returns. CalculateKalaBarcode and
' AreKalaDup open PublicFunction.ConectionBank on demand, load results into PublicFunction fields
' or KalDup, and close it again. BtnAdvSelect_Click uses KalDup to merge repeated items and sets
' InComFromKalaselect, which DGV1_SelectionChanged later reads. Every KeyDown handler also passes
' the key to GetKey.
Imports System.Data.SqlClient
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The stock check runs only when TxtSanad has text. A row with DBNull in any of its old kol,
    ''' joz or anbar cells is deleted without a check. Any exception is swallowed, and the deletion
    ''' then goes ahead.
    ''' </summary>
    Private Sub DGV2_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles DGV2.UserDeletingRow
        Try
            If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                ' LimitMojody runs on every deletion attempt while TxtSanad has text, even for
                ' rows that then skip the check.
                PublicFunction.LimitMojody()


                ' Or, not OrElse, so all three cells are read. The check below receives the batch
                ' value only when Cln_Batch2 is non-null and PartNumber is 1, and an empty string
                ' otherwise.
                If Not (DGV2("Cln_OldKol2", e.Row.Index).Value Is DBNull.Value Or DGV2("Cln_OldJoz2", e.Row.Index).Value Is DBNull.Value Or DGV2("Cln_OldTwoAnbar2", e.Row.Index).Value Is DBNull.Value) Then
                    '--------اگر کالا ثبت شده است پس پدر دارد در نتیجه این کالا مادر دارد
                    If Not PublicFunction.AreYouNativeKalaAnbarbatch(CLng(DGV2("Cln_Code2", e.Row.Index).Value), CDbl(DGV2("Cln_OldKol2", e.Row.Index).Value), CDbl(DGV2("Cln_OldJoz2", e.Row.Index).Value), CLng(DGV2("Cln_OldTwoAnbar2", e.Row.Index).Value), If((Not DGV2("Cln_Batch2", e.Row.Index).Value Is DBNull.Value) And PublicFunction.PartNumber = 1L, DGV2("Cln_Batch2", e.Row.Index).Value.ToString, ""), "", "") Then
                        ' A False result is handled by PublicFunction.MAnbar. When it is set, the
                        ' user may choose to go on. Otherwise the deletion is always cancelled.
                        If PublicFunction.MAnbar Then
                            ' "<i>" in the label text becomes the 1-based row number, so row index
                            ' 2 shows 3. Answering No cancels the deletion.
                            If MessageBox.Show(lblmsgKalaMoreThanAnbarAskContinio.Text.Replace("<i>", e.Row.Index + 1), "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                                e.Cancel = True
                            End If
                        Else
                            ' Information only: the deletion is cancelled whatever the user
                            ' clicks.
                            MessageBox.Show(lblmsgKalaMoreThanAnbar.Text.Replace("<i>", e.Row.Index + 1), "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Cancel = True

                        End If


                    End If


                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged
        Try
            ' A one-shot redirect to nextColumn and nextRow. The flag is cleared before
            ' CurrentCell is assigned because that assignment raises SelectionChanged again, and
            ' the cleared flag keeps the nested call from redirecting a second time.
            If flag_cell_edited Then
                flag_cell_edited = False
                DGV1.CurrentCell = DGV1.Item(nextColumn, nextRow)
            End If
            ' InComFromKalaselect is set after an advanced selection and is not reset here. From
            ' then on, landing on column 5 moves the cell to column 1 of the same row.
            If InComFromKalaselect = 1 Then
                If DGV1.CurrentCell.ColumnIndex = 5 Then
                    DGV1.CurrentCell = DGV1.Item(1, DGV1.CurrentRow.Index)
                    Dim b = DGV1.CurrentCell.ColumnIndex
                End If
            End If
            ' After the first load, if the current row is at or above nextRow, has no name, and
            ' sits on column 5, the cell jumps to column 0 of nextRow.
            If FirstLoad > 0 And Not flag_cell_edited Then
                If Not DGV1.CurrentRow Is Nothing Then
                    If nextRow >= DGV1.CurrentRow.Index And (DGV1("cln_name", DGV1.CurrentRow.Index).Value Is Nothing Or DGV1("cln_name", DGV1.CurrentRow.Index).Value = "") And DGV1.CurrentCell.ColumnIndex = 5 Then
                        DGV1.CurrentCell = DGV1.Item(0, nextRow)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one item by barcode through Define_MultyBarcod and copies its names, ids and DK
    ''' values into PublicFunction fields. A blank barcode clears only Tmp_Namkala and returns
    ''' without touching the connection.
    ''' </summary>
    Private Sub CalculateKalaBarcode(Barcode As String)
        Try
            Dim GetQueryString As String
            If String.IsNullOrWhiteSpace(Barcode) Then
                PublicFunction.Tmp_Namkala = ""
                Exit Sub
            End If
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            Dim TmpDR As SqlDataReader = Nothing

            ' The inner query takes the first matching item. Its Idanbar is the user's
            ' SettingProgram.IdAnbar, or the first Define_Anbar id when that is null or the user
            ' has no settings row. The outer query rewrites the DK values: when dk=1, DK_KOL
            ' becomes 1/DK_JOZ and DK_JOZ becomes 1. Otherwise DK_KOL is kept and DK_JOZ becomes
            ' 0.
            GetQueryString = "Select Idkala, namKala, DK, DK_KOL =case when dk=1 then 1/DK_JOZ else DK_KOL end, DK_JOZ =case when dk=1 then 1 else 0 end, Vahed, Idanbar, Define_Anbar.nam As NamAnbar, NamOne, NamTwo " & _
                             "FROM (Select TOP 1 Define_Kala.Id As Idkala, Define_Kala.Nam As namKala, Define_Kala.DK, Define_Kala.DK_KOL, Define_Kala.DK_JOZ, Define_OneGroup.NamOne, Define_TwoGroup.NamTwo, Define_Vahed.Nam As Vahed , Idanbar = CASE WHEN (SELECT IdAnbar FROM SettingProgram WHERE IdUser =@IdUser) Is NULL Then (Select Top 1 Id  FROM Define_Anbar) Else (Select IdAnbar FROM SettingProgram  WHERE IdUser =@IdUser) End " & _
                             "FROM Define_Kala INNER JOIN Define_OneGroup On Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup On Define_Kala.IdCodeTwo = Define_TwoGroup.Id And Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed On Define_Kala.IdVahed = Define_Vahed.Id inner join Define_MultyBarcod On Define_MultyBarcod.idkala=Define_Kala.Id WHERE Define_MultyBarcod.BarCode  =@BarCode) As ListKala " &
                             "INNER JOIN Define_Anbar On Define_Anbar.ID =Listkala.IdAnbar "

            Using cmd As New SqlCommand(GetQueryString, PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", PublicFunction.Id_User)
                cmd.Parameters.AddWithValue("@BarCode", Barcode)
                ' The reader is read after the Using block ends, while the connection is still
                ' open.
                TmpDR = cmd.ExecuteReader
            End Using

            If TmpDR.HasRows Then
                TmpDR.Read()
                PublicFunction.Tmp_OneGroup = TmpDR("NamOne")
                PublicFunction.Tmp_TwoGroup = TmpDR("NamTwo")
                PublicFunction.Tmp_Namkala = TmpDR("namKala")
                PublicFunction.IdKala = TmpDR("Idkala")
                PublicFunction.namAnbar = TmpDR("NamAnbar")
                PublicFunction.Idanbar = TmpDR("IdAnbar")
                PublicFunction.DK = TmpDR("DK")
                ' The DK columns are copied only for DK items. Other items get 0 for both,
                ' whatever the query returned.
                If PublicFunction.DK Then
                    PublicFunction.DK_JOZ = TmpDR("DK_JOZ")
                    PublicFunction.DK_KOL = TmpDR("DK_KOL")
                Else
                    PublicFunction.DK_JOZ = 0
                    PublicFunction.DK_KOL = 0
                End If
                TmpDR.Close()
                If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Else
                ' With no match, only the text fields are cleared. IdKala, Idanbar and the DK
                ' fields keep the values from the previous lookup, so callers should check
                ' Tmp_Namkala before using them.
                If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
                PublicFunction.Tmp_OneGroup = ""
                PublicFunction.Tmp_TwoGroup = ""
                PublicFunction.Tmp_Namkala = ""
                PublicFunction.namAnbar = ""
            End If
            ' Pushes any change in the current DGV1 cell value into its open editor.
            Me.DGV1.RefreshEdit()
        Catch ex As Exception
            ' A failure clears the same text fields as the no-match case, then logs the message
            ' with its stack trace.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            PublicFunction.Tmp_OneGroup = ""
            PublicFunction.Tmp_TwoGroup = ""
            PublicFunction.Tmp_Namkala = ""
            PublicFunction.namAnbar = ""
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewFormulProduction", "CalculateKalaBarcode")
        End Try
    End Sub


    Private Sub FrmNewFormulProduction_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Loads the current user's KalaDup setting into KalDup. If the user has no settings row,
    ''' KalDup keeps its earlier value.
    ''' </summary>
    Private Sub AreKalaDup()
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            Dim TmpDR As SqlDataReader = Nothing
            Using cmd As New SqlCommand("SELECT KalaDup FROM SettingProgram WHERE IdUser =@IdUser", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", PublicFunction.Id_User)
                TmpDR = cmd.ExecuteReader
            End Using
            If TmpDR.HasRows Then
                TmpDR.Read()
                KalDup = TmpDR("KalaDup")
            End If
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "AreKalaDup")
        End Try
    End Sub

    Private Sub txtNameFormul_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNameFormul.KeyDown
        ' The Enter chain runs txtNameFormul → txtManualCode → txtDisc → DGV1. The second chain
        ' runs txtDastmozd → txtNamePeopleDastmozd → txtSarbar → txtNamePeopleSarbar → txtDisc.
        If e.KeyCode = Keys.Enter Then
            txtManualCode.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub txtDastmozd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDastmozd.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNamePeopleDastmozd.Focus()
        End If
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Any typed character except Enter opens People_List with that character as its search text.
    ''' Enter is let through so that KeyDown can move focus instead.
    ''' </summary>
    Private Sub txtNamePeopleDastmozd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNamePeopleDastmozd.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                Exit Sub
            End If
            Dim Select_Kala As New People_List
            Select_Kala.TxtSearch.Text = e.KeyChar
            Select_Kala.ShowDialog()
            Select_Kala.Dispose()
            ' Marking the key handled keeps the typed character out of the box. The box text comes
            ' only from what the dialog left in Tmp_Namkala and IdKala, and an empty name clears
            ' both boxes.
            e.Handled = True
            txtNamePeopleDastmozd.Focus()
            If Not PublicFunction.Tmp_Namkala = "" Then
                txtNamePeopleDastmozd.Text = PublicFunction.Tmp_Namkala
                txtIdPeopleDastmozd.Text = PublicFunction.IdKala
            Else
                txtNamePeopleDastmozd.Text = ""
                txtIdPeopleDastmozd.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtNamePeopleDastmozd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNamePeopleDastmozd.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSarbar.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub BtnAdvSelect_Click(sender As Object, e As EventArgs) Handles BtnAdvSelect.Click
        Try
            ' Shows the list with its select column and select-all box, so several items can come
            ' back at once in PublicFunction.AllSelectKala.
            Using Select_Kala = New Kala_List
                Select_Kala.ChkAll.Visible = True
                Select_Kala.DGV.Columns("Cln_select").Visible = True
                Select_Kala.ShowDialog()
            End Using

            PublicFunction.SelectAnbarId = 0
            Barcode = False
            If (PublicFunction.AllSelectKala.Length > 0) Then

                ' With the placeholder row on, u is the placeholder's index. Turning
                ' AllowUserToAddRows off before Rows.Add makes each new row land at index u.
                Dim u = DGV1.Rows.Count - 1

                For i = 0 To PublicFunction.AllSelectKala.Length - 1
                    Dim TmpKalaCode As Long = 0
                    Dim Findkala As Boolean = False
                    ' When KalDup is set, an item already in DGV1 with the same Cln_Code gets more
                    ' quantity instead of a new row. Cells whose Cln_Code is null or empty count
                    ' as code 0.
                    If KalDup = True Then
                        Dim j = 0
                        For Each dr As DataGridViewRow In DGV1.Rows
                            TmpKalaCode = IIf(DGV1.Rows(j).Cells("Cln_Code").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Rows(j).Cells("Cln_Code").Value), 0, DGV1.Rows(j).Cells("Cln_Code").Value)
                            If TmpKalaCode = PublicFunction.AllSelectKala(i).IdKala Then
                                ' Quantities are stored with "/" as the decimal mark and converted
                                ' to "." for CDbl. For example, "2/5" is read as 2.5; with DK_KOL
                                ' of 0 or less, 1 is added, giving 3.5, which is stored back as
                                ' "3/5".
                                DGV1("cln_count", j).Value = (CDbl(DGV1("cln_count", j).Value.ToString.Replace("/", ".")) + If(PublicFunction.AllSelectKala(i).DK_KOL <= 0, 1, PublicFunction.AllSelectKala(i).DK_KOL)).ToString.Replace(".", "/")
                                ' The DK_KOL <= 0 test also chooses between adding 1 and adding
                                ' DK_JOZ here.
                                DGV1("Cln_AllJoz", j).Value = (CDbl(DGV1("Cln_AllJoz", j).Value.ToString.Replace("/", ".")) + If(PublicFunction.AllSelectKala(i).DK_KOL <= 0, 1, PublicFunction.AllSelectKala(i).DK_JOZ)).ToString.Replace(".", "/")
                                ' Cln_Mon is Cln_AllJoz times Cln_Fe with no decimals. An empty
                                ' Cln_AllJoz counts as 1, so 3 × 1000 gives 3,000.
                                DGV1("Cln_Mon", j).Value = FormatNumber(If(DGV1("Cln_AllJoz", j).Value.ToString.Replace("/", ".") = "", 1, CDbl(DGV1("Cln_AllJoz", j).Value.ToString.Replace("/", "."))) * CDbl(DGV1("Cln_Fe", j).Value), 0)
                                DGV1.AllowUserToAddRows = True
                                DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                                Findkala = True
                                ' Leaves only the row scan. Findkala then skips adding a row.
                                Exit For
                            End If
                            j = j + 1
                        Next
                    End If

                    If Findkala = True Then Continue For

                    ' New rows start with zero count, price and b, and take their name, code, DK
                    ' values and unit from the selection.
                    DGV1.AllowUserToAddRows = False
                    DGV1.Rows.Add()
                    DGV1("cln_name", u).Value = PublicFunction.AllSelectKala(i).Namekala
                    DGV1("cln_count", u).Value = 0
                    DGV1("Cln_Disc", u).Value = ""
                    DGV1("cln_b", u).Value = 0
                    DGV1("Cln_Code", u).Value = PublicFunction.AllSelectKala(i).IdKala
                    DGV1("Cln_DK", u).Value = PublicFunction.AllSelectKala(i).Dk
                    DGV1("Cln_KOL", u).Value = PublicFunction.AllSelectKala(i).DK_KOL
                    DGV1("Cln_JOZ", u).Value = PublicFunction.AllSelectKala(i).DK_JOZ
                    DGV1("Cln_Fe", u).Value = 0
                    DGV1("Cln_Vahed1", u).Value = PublicFunction.AllSelectKala(i).Vahed
                    u = u + 1
                Next
                ' Brings back the placeholder row and empties AllSelectKala so the next dialog
                ' starts with no picks.
                DGV1.AllowUserToAddRows = True
                Array.Resize(PublicFunction.AllSelectKala, 0)
                DGV1.EndEdit()
                Try
                    DGV1("cln_name", DGV1.CurrentRow.Index).Selected = False
                Catch ex As Exception
                End Try
                ' Makes later selection changes move the cell off column 5.
                InComFromKalaselect = 1
            Else
                ' Nothing was picked: the grid gets focus and the current row's cells are
                ' selected. If there is no current row, the selection is simply skipped.
                DGV1.Focus()
                Try
                    DGV1("Cln_Vahed", DGV1.CurrentRow.Index).Selected = True
                    DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            ' Any error still brings back the placeholder row and clears the picks.
            DGV1.AllowUserToAddRows = True
            Array.Resize(PublicFunction.AllSelectKala, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Toggling the raw-materials option recalculates the amounts through CalculateMon.
    ''' </summary>
    Private Sub ChkTotalRawMaterials_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTotalRawMaterials.CheckedChanged
        CalculateMon()
    End Sub

    Private Sub txtSarbar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSarbar.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNamePeopleSarbar.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub txtNamePeopleSarbar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNamePeopleSarbar.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDisc.Focus()
        End If
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Same pattern as the Dastmozd person box: the People_List choice fills txtNamePeopleSarbar
    ''' and txtIdPeopleSarbar, and clears both when nothing was chosen.
    ''' </summary>
    Private Sub txtNamePeopleSarbar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNamePeopleSarbar.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                Exit Sub
            End If
            Dim Select_Kala As New People_List
            Select_Kala.TxtSearch.Text = e.KeyChar
            Select_Kala.ShowDialog()
            Select_Kala.Dispose()
            e.Handled = True
            txtNamePeopleSarbar.Focus()
            If Not PublicFunction.Tmp_Namkala = "" Then
                txtNamePeopleSarbar.Text = PublicFunction.Tmp_Namkala
                txtIdPeopleSarbar.Text = PublicFunction.IdKala
            Else
                txtNamePeopleSarbar.Text = ""
                txtIdPeopleSarbar.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub



    Private Sub txtManualCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtManualCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDisc.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub txtDisc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDisc.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGV1.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub DGV2_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV2.EditingControlShowing
        ' Kept so that txt_dgv2_KeyDown receives keys typed in the cell editor.
        txt_dgv2 = e.Control
    End Sub
End Class
