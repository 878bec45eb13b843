Imports System.Data.SqlClient

Partial Public Class FrmDiscountSabad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves focus from the basket combo straight to the customer group picker.
    ''' </summary>
    Private Sub CbSabad_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CbSabad.KeyDown
        If e.KeyCode = Keys.Enter Then
            ChkComGroup.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The row being filled: the current one, or the new-entry row when none is selected.
    ''' </summary>
    Private Function RowToFill() As Integer
        ' When a cell is selected, its row is filled even if it already holds an award, so picking
        ' again replaces that row's item.
        If DGV.CurrentRow IsNot Nothing Then Return DGV.CurrentRow.Index
        ' With no current row this gives the last row, which is the blank new-entry row when
        ' AllowUserToAddRows is on; with an empty grid and no new-entry row it is -1.
        Return DGV.RowCount - 1
    End Function

    ''' <summary>
    ''' Picks the award item for the current row, as typing in its name cell does.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both pickers need a basket first, matching the key handlers that refuse input while
        ' CbSabad is empty.
        If String.IsNullOrEmpty(CbSabad.Text) Then
            MessageBox.Show("سبد کالا را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CbSabad.Focus()
            Exit Sub
        End If
        ' The list form sets the shared values Tmp_Namkala, IdKala, DK, DK_KOL, DK_JOZ,
        ' batchnumber and the expiry dates, which are read once it closes.
        If ExpState = 1 Or PartNumber = 1 Then
            Using Frm1 As New Kala_Anbar_List_M
                Frm1.TxtStateShowKala.Text = 0
                Frm1.ShowDialog()
            End Using
        Else
            Using Frm1 As New Kala_List
                Frm1.ShowDialog()
            End Using
        End If
        DGV.Focus()
        ' An empty Tmp_Namkala means the list was closed without a pick, and the grid is left
        ' untouched.
        If Tmp_Namkala = "" Then Exit Sub
        Dim R As Integer = RowToFill()
        ' The new-entry row cannot hold values itself, so a real row is added; Rows.Add places it
        ' just above the new-entry row and returns its index, which is the old RowCount - 1.
        If R = DGV.RowCount - 1 And DGV.AllowUserToAddRows Then R = DGV.Rows.Add()
        ' An item starts counted in Kol units with both awards at 0, so it cannot pass
        ' BtnSave_Click until a DKol or DJoz is typed.
        DGV("Cln_KolCount", R).Value = True
        DGV("Cln_JozCount", R).Value = False
        DGV("Cln_Namkala", R).Value = Tmp_Namkala
        DGV("Cln_Code", R).Value = IdKala
        ' Cln_Code and Cln_IdService are kept exclusive: an item row has service 0, and a service
        ' row has code 0.
        DGV("Cln_IdService", R).Value = 0
        DGV("Cln_DKol", R).Value = 0
        DGV("Cln_DJoz", R).Value = 0
        ' DK flags a partial unit, and DK_KOL / DK_JOZ give the ratio that txt_dgv_TextChanged
        ' uses to convert between the Kol and Joz awards.
        DGV("Cln_Dk", R).Value = DK
        DGV("Cln_Kol", R).Value = DK_KOL
        DGV("Cln_JOZ", R).Value = DK_JOZ
        DGV("Cln_Replace", R).Value = "جایگزین"
        ' ExpState is checked before PartNumber, so with both set the row gets batch and both
        ' expiry dates.
        If ExpState = 1 Then
            DGV("Cln_Batch", R).Value = batchnumber
            DGV("Cln_ShamsiExp", R).Value = TmpShamsiEXP
            DGV("Cln_MiladiExp", R).Value = TmpMiladiEXP
        ElseIf PartNumber = 1 Then
            DGV("Cln_Batch", R).Value = batchnumber
        End If
        ' The cursor lands on the Kol award, the next value the row needs.
        DGV.CurrentCell = DGV("Cln_DKol", R)
    End Sub

    ''' <summary>
    ''' Picks a service (Define_Service) as the award of the current row. A service has no
    ''' partial unit and no replacement item.
    ''' </summary>
    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click
        If String.IsNullOrEmpty(CbSabad.Text) Then
            MessageBox.Show("سبد کالا را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CbSabad.Focus()
            Exit Sub
        End If
        ' Service_List returns its pick through the same shared Tmp_Namkala and IdKala values as
        ' the item lists.
        Using AForm As New Service_List
            AForm.ShowDialog()
        End Using
        DGV.Focus()
        If Tmp_Namkala = "" Then Exit Sub
        Dim R As Integer = RowToFill()
        If R = DGV.RowCount - 1 And DGV.AllowUserToAddRows Then R = DGV.Rows.Add()
        DGV("Cln_KolCount", R).Value = True
        DGV("Cln_JozCount", R).Value = False
        DGV("Cln_Namkala", R).Value = Tmp_Namkala
        ' The service id goes into Cln_IdService, and the item code stays 0, which is how
        ' SaveDiscount and InfoDiscount tell the two apart.
        DGV("Cln_Code", R).Value = 0
        DGV("Cln_IdService", R).Value = IdKala
        DGV("Cln_DKol", R).Value = 0
        DGV("Cln_DJoz", R).Value = 0
        ' DK False keeps the Joz award at 0 in txt_dgv_TextChanged, since a service has no unit
        ' ratio.
        DGV("Cln_Dk", R).Value = False
        DGV("Cln_Kol", R).Value = 0
        DGV("Cln_JOZ", R).Value = 0
        DGV("Cln_Replace", R).Value = ""
        DGV.CurrentCell = DGV("Cln_DKol", R)
    End Sub

    ''' <summary>
    ''' Keeps the typed number valid, as FrmAddEditSabadRowRAward does: counts and awards take
    ''' digits only (negative or unreadable text becomes 0), an award needs an item on its row,
    ''' and for an item with a partial unit the Kol award sets the Joz award (DKol / Kol * Joz)
    ''' and the other way round; without one the Joz award stays 0.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dgv.TextChanged
        Try
            ' Any failure here, such as no current cell or a text that CDbl cannot read, is
            ' swallowed by the empty Catch and the text is left as typed.
            Dim Col As Integer = DGV.CurrentCell.ColumnIndex
            Dim R As Integer = DGV.CurrentRow.Index
            ' A row with no name takes no award, so the text is cleared before any other check.
            If Col = DGV.Columns("Cln_DKol").Index Or Col = DGV.Columns("Cln_DJoz").Index Then
                If DGV("Cln_Namkala", R).Value Is DBNull.Value OrElse DGV("Cln_Namkala", R).Value Is Nothing OrElse DGV("Cln_Namkala", R).Value = "" Then
                    txt_dgv.Clear()
                    Exit Sub
                End If
            End If
            If Col = DGV.Columns("Cln_Count1").Index Or Col = DGV.Columns("Cln_Count2").Index Then
                If CheckDigitWithOutpoint(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                ' Counts of any sign pass CheckDigitWithOutpoint, so a negative value is reset to
                ' 0 here.
                If CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                End If
            ElseIf Col = DGV.Columns("Cln_DKol").Index Then
                ' Resetting the award to 0 also resets the paired Joz award, so the two never
                ' disagree.
                If CheckDigit(txt_dgv.Text) = False Or CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                    DGV("Cln_DJoz", R).Value = 0
                End If
                ' Without a partial unit only the Kol award is kept, and Joz is forced to 0.
                If Not CBool(DGV("Cln_Dk", R).Value) Then
                    DGV("Cln_DJoz", R).Value = 0
                Else
                    ' Joz award = DKol / Kol * Joz, formatted to at most two decimals with "/" as
                    ' the decimal mark: DKol 3, Kol 12, Joz 10 gives 2.5, shown as "2/5".
                    DGV("Cln_DJoz", R).Value = Format(CDbl(txt_dgv.Text) / CDbl(DGV("Cln_Kol", R).Value) * CDbl(DGV("Cln_JOZ", R).Value), "###.##").Replace(".", "/")
                End If
                ' The "###.##" format prints nothing for 0, so an empty result is turned back into
                ' 0.
                If DGV("Cln_DJoz", R).Value = "" Then
                    DGV("Cln_DJoz", R).Value = 0
                End If
            ElseIf Col = DGV.Columns("Cln_DJoz").Index Then
                If CheckDigit(txt_dgv.Text) = False Or CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                    DGV("Cln_DKol", R).Value = 0
                End If
                If Not CBool(DGV("Cln_Dk", R).Value) Then
                    ' Setting the text raises this handler again, and the second pass sees "0" and
                    ' leaves it.
                    txt_dgv.Text = 0
                Else
                    ' The reverse conversion, DJoz / Joz * Kol: DJoz 5, Joz 10, Kol 12 gives 6.
                    DGV("Cln_DKol", R).Value = Format(CDbl(txt_dgv.Text) / CDbl(DGV("Cln_JOZ", R).Value) * CDbl(DGV("Cln_Kol", R).Value), "###.##").Replace(".", "/")
                End If
                If DGV("Cln_DKol", R).Value = "" Then
                    DGV("Cln_DKol", R).Value = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks the basket, the customer groups and every row, then writes the rule.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' SelectedValue is also checked because typed text can match no basket.
            If String.IsNullOrEmpty(CbSabad.Text) Or CbSabad.SelectedValue Is Nothing Then
                MessageBox.Show("هیچ سبدی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CbSabad.Focus()
                Exit Sub
            End If
            ' EndEdit commits the cell still being edited, so its value is in the grid before
            ' validation reads it.
            DGV.EndEdit()
            ' The blank new-entry row is left out: with 4 rows shown and AllowUserToAddRows on,
            ' rows 0 to 2 are checked and saved.
            Dim Last As Integer = If(DGV.AllowUserToAddRows, DGV.RowCount - 2, DGV.RowCount - 1)
            If Last < 0 Then
                MessageBox.Show("هیچ جایزه ای انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            For i As Integer = 0 To Last
                ' The first bad row stops the save, and its message gives the 1-based row number.
                If CStr(DGV("Cln_Namkala", i).Value) = "" Then
                    MessageBox.Show(" وضعيت سطر شماره{ " & i + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' Counts use "/" as the decimal mark in the grid, so it is turned back into "."
                ' before IsNumeric.
                If Not IsNumeric(CStr(DGV("Cln_Count1", i).Value).Replace("/", ".")) Or Not IsNumeric(CStr(DGV("Cln_Count2", i).Value).Replace("/", ".")) Then
                    MessageBox.Show(" تعداد سطر شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' A row needs a nonzero award in at least one unit; Val reads "2/5" after the swap
                ' as 2.5.
                If Val(CStr(DGV("Cln_DKol", i).Value).Replace("/", ".")) = 0 And Val(CStr(DGV("Cln_DJoz", i).Value).Replace("/", ".")) = 0 Then
                    MessageBox.Show(" جایزه سطر شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Next
            ' strArr is filled by ChkComGroup_CheckedValuesChanged; without at least one group
            ' there is nothing to write rows for.
            If strArr Is Nothing OrElse strArr.Length <= 0 Then
                MessageBox.Show(" گروه مشتری انتخاب نشده است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The form stays disabled during the save so it cannot be clicked twice, and it closes
            ' only when SaveDiscount reports success.
            Me.Enabled = False
            If SaveDiscount(Last) Then
                Me.Close()
            End If
            Me.Enabled = True
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountSabad", "BtnSave_Click")
            Me.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' A new rule goes under the basket's ListSabad_Discount row (added when missing); an edited
    ''' one (EDIT holds its IdDiscount) first loses the sabad_Discount rows it was loaded from.
    ''' Each grid row is written once per checked customer group.
    ''' </summary>
    Private Function SaveDiscount(ByVal Last As Integer) As Boolean
        ' The delete or insert of the parent row and every detail insert share one transaction, so
        ' a failure part way leaves the tables as they were.
        Dim TRAN As New Transactions.CommittableTransaction
        Try
            ' The connection must be open before it can enlist in the transaction.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TRAN)
            Dim IdDiscount As Long
            ' EDIT is "0" for a new rule; otherwise it holds the IdDiscount of the rule being
            ' edited.
            If EDIT.Text <> "0" Then
                IdDiscount = CLng(EDIT.Text)
                ' The rows are matched on the values the rule was opened with (the Txt fields),
                ' not the grid's edited values; IdGroup is not in the filter, so the rule's row
                ' for every group is removed before the grid is written back.
                Using Cmd As New SqlCommand("DELETE FROM sabad_Discount WHERE IdDiscount = @IdDiscount AND Idkala = @Idkala AND IdService = @IdService AND Kol = @Kol AND Joz = @Joz AND Count1 = @Count1 AND Count2 = @Count2", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdDiscount", IdDiscount)
                    Cmd.Parameters.AddWithValue("@Idkala", CLng(TxtIdkalaAward.Text))
                    Cmd.Parameters.AddWithValue("@IdService", CLng(TxtIdServiceAward.Text))
                    Cmd.Parameters.AddWithValue("@Kol", CDbl(TxtKol.Text))
                    Cmd.Parameters.AddWithValue("@Joz", CDbl(TxtJoz.Text))
                    Cmd.Parameters.AddWithValue("@Count1", CDbl(TxtCount1.Text))
                    Cmd.Parameters.AddWithValue("@Count2", CDbl(TxtCount2.Text))
                    Cmd.ExecuteNonQuery()
                End Using
            Else
                ' Each basket has at most one parent row here: an existing one is reused, and a
                ' missing one is created.
                Using Cmd As New SqlCommand("SELECT TOP 1 ID FROM ListSabad_Discount WHERE IdSabad = @IdSabad", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdSabad", CLng(CbSabad.SelectedValue))
                    Dim o As Object = Cmd.ExecuteScalar
                    If o Is Nothing OrElse o Is DBNull.Value Then
                        ' The INSERT and SELECT @@IDENTITY run as one batch, so ExecuteScalar
                        ' returns the new parent ID.
                        Cmd.CommandText = "INSERT INTO ListSabad_Discount (IdSabad) VALUES(@IdSabad) SELECT @@IDENTITY"
                        o = Cmd.ExecuteScalar
                    End If
                    IdDiscount = CLng(o)
                End Using
            End If
            ' One command object is reused for all inserts, with its parameters rebuilt on each
            ' pass.
            Using Cmd As New SqlCommand("INSERT INTO sabad_Discount (IdDiscount,Idkala,IdService,Kol,Joz,Count1,Count2,Active,ActiveDate,IdGroup) VALUES(@IdDiscount,@Idkala,@IdService,@Kol,@Joz,@Count1,@Count2,@Active,@ActiveDate,@IdGroup)", ConectionBank)
                For i As Integer = 0 To Last
                    ' Each grid row is written once per selected group: 2 rows and 3 groups give 6
                    ' inserts.
                    For Each IdGroup As String In strArr
                        Cmd.Parameters.AddWithValue("@IdDiscount", IdDiscount)
                        Cmd.Parameters.AddWithValue("@Idkala", Val(CStr(DGV("Cln_Code", i).Value)))
                        Cmd.Parameters.AddWithValue("@IdService", Val(CStr(DGV("Cln_IdService", i).Value)))
                        Cmd.Parameters.AddWithValue("@Kol", Val(CStr(DGV("Cln_DKol", i).Value).Replace("/", ".")))
                        Cmd.Parameters.AddWithValue("@Joz", Val(CStr(DGV("Cln_DJoz", i).Value).Replace("/", ".")))
                        Cmd.Parameters.AddWithValue("@Count1", Val(CStr(DGV("Cln_Count1", i).Value).Replace("/", ".")))
                        Cmd.Parameters.AddWithValue("@Count2", Val(CStr(DGV("Cln_Count2", i).Value).Replace("/", ".")))
                        Cmd.Parameters.AddWithValue("@Active", ChkActive.Checked)
                        Cmd.Parameters.AddWithValue("@ActiveDate", False)
                        Cmd.Parameters.AddWithValue("@IdGroup", CLng(IdGroup))
                        Cmd.ExecuteNonQuery()
                        ' Without Clear, the next pass would add a second set of parameters with
                        ' the same names, and the command would fail.
                        Cmd.Parameters.Clear()
                    Next
                Next
            End Using
            ' The connection is closed only after the commit, and the error path rolls back before
            ' it closes.
            TRAN.Commit()
            TRAN.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rollback undoes the parent row insert as well, so a failed new rule leaves no empty
            ' ListSabad_Discount row behind; False keeps the form open.
            TRAN.Rollback()
            TRAN.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountSabad", "SaveDiscount")
            Return False
        End Try
    End Function
End Class
