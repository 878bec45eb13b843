Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the formula with the columns GetInfoSanad reads: the tbl_FormulSakhtNew header and
    ''' one tbl_FormulSakhtPrimKalaNew line per row, raw materials (DGV1, isPrimKala 1) and products
    ''' (DGV2, isPrimKala 0), quantities stored as the transfer forms store them (Kol, and Joz for
    ''' items with a part unit). A blank TxtSanad saves a new formula; otherwise the formula
    ''' TxtSanad is rewritten. All in one transaction; the form closes only when it succeeds.
    ''' </summary>
    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        If String.IsNullOrEmpty(txtNameFormul.Text.Trim) Then
            MessageBox.Show("نام فرمول را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNameFormul.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(TxtKalaDate.ThisText) Then
            MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtKalaDate.Focus()
            Exit Sub
        End If
        ' CommitEdit and EndEdit push any cell still being edited into the grid, so the rows read
        ' below hold what the user last typed.
        DGV1.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
        DGV1.EndEdit()
        DGV2.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
        DGV2.EndEdit()
        ' Rows.Count includes the grid's empty new-row line, so a count of 1 means no real line;
        ' both raw materials and products need at least one line.
        If DGV1.Rows.Count <= 1 Or DGV2.Rows.Count <= 1 Then
            MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The transaction is created before the Try so that both the commit path and the Catch can
        ' reach it.
        Dim ts As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' Enlisting makes the header write, the delete of old lines and every line insert
            ' commit or roll back as one unit.
            ConectionBank.EnlistTransaction(ts)
            ' IdFormul 0 marks a new formula, which chooses INSERT below, and makes the duplicate
            ' check's Id<>@Id compare against every stored formula.
            Dim IdFormul As Long = If(String.IsNullOrEmpty(TxtSanad.Text.Trim), 0, CLng(TxtSanad.Text))
            ' The duplicate check runs only when the manual code differs from str_Mcode, so
            ' keeping the code unchanged skips the query.
            If txtManualCode.Text.Trim <> str_Mcode Then
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM tbl_FormulSakhtNew WHERE MCode=@MCode AND Id<>@Id", ConectionBank)
                    cmd.Parameters.AddWithValue("@MCode", txtManualCode.Text.Trim)
                    cmd.Parameters.AddWithValue("@Id", IdFormul)
                    If CInt(cmd.ExecuteScalar) > 0 Then
                        ' Exit Sub bypasses the Catch, so this path has to roll back and close the
                        ' connection itself.
                        ts.Rollback()
                        ts.Dispose()
                        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                        MessageBox.Show("کد دستی وارد شده تکراری است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txtManualCode.Focus()
                        Exit Sub
                    End If
                End Using
            End If
            ' Both statements return the formula id. INSERT returns the new identity, and UPDATE
            ' deletes the old lines and selects @Id, so every line is inserted fresh below.
            Using cmd As New SqlCommand(If(IdFormul = 0,
                                           "INSERT INTO tbl_FormulSakhtNew (Name,MCode,Dastmozd,Sarbar,IdPeopleDastmozd,IdPeopleSarbar,D_Date,Active,Disc) VALUES(@Name,@MCode,@Dastmozd,@Sarbar,@IdPeopleDastmozd,@IdPeopleSarbar,@D_Date,@Active,@Disc);SELECT @@IDENTITY",
                                           "UPDATE tbl_FormulSakhtNew SET Name=@Name,MCode=@MCode,Dastmozd=@Dastmozd,Sarbar=@Sarbar,IdPeopleDastmozd=@IdPeopleDastmozd,IdPeopleSarbar=@IdPeopleSarbar,D_Date=@D_Date,Active=@Active,Disc=@Disc WHERE Id=@Id;DELETE FROM tbl_FormulSakhtPrimKalaNew WHERE IdFormul=@Id;SELECT @Id"), ConectionBank)
                cmd.Parameters.AddWithValue("@Name", txtNameFormul.Text.Trim)
                cmd.Parameters.AddWithValue("@MCode", txtManualCode.Text.Trim)
                ' Val reads the leading number after commas are removed, so "12,500" gives 12500
                ' and text that does not start with a number gives 0.
                cmd.Parameters.AddWithValue("@Dastmozd", SqlDbType.Money).Value = Val(txtDastmozd.Text.Replace(",", ""))
                cmd.Parameters.AddWithValue("@Sarbar", SqlDbType.Money).Value = Val(txtSarbar.Text.Replace(",", ""))
                ' A blank person id is stored as NULL.
                cmd.Parameters.AddWithValue("@IdPeopleDastmozd", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(txtIdPeopleDastmozd.Text.Trim), DBNull.Value, CObj(txtIdPeopleDastmozd.Text.Trim))
                cmd.Parameters.AddWithValue("@IdPeopleSarbar", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(txtIdPeopleSarbar.Text.Trim), DBNull.Value, CObj(txtIdPeopleSarbar.Text.Trim))
                cmd.Parameters.AddWithValue("@D_Date", TxtKalaDate.ThisText)
                cmd.Parameters.AddWithValue("@Active", ChkActive.Checked)
                cmd.Parameters.AddWithValue("@Disc", txtDisc.Text)
                cmd.Parameters.AddWithValue("@Id", IdFormul)
                ' From here IdFormul is the header's id, which every line row below refers to.
                IdFormul = CLng(cmd.ExecuteScalar)
            End Using
            Using cmd As New SqlCommand("INSERT INTO tbl_FormulSakhtPrimKalaNew (IdFormul,IdKala,CountKol,CountJoz,Disc,Fe,isPrimKala,Darsad) VALUES(@IdFormul,@IdKala,@CountKol,@CountJoz,@Disc,@Fe,@isPrimKala,@Darsad)", ConectionBank)
                For Each G As DataGridView In New DataGridView() {DGV1, DGV2}
                    ' DGV2's columns carry a 2 after the name, its percentage column is Cln_Darsad
                    ' and DGV1's is Cln_Darsad1.
                    Dim s As String = If(G Is DGV1, "", "2")
                    Dim d As String = If(G Is DGV1, "Cln_Darsad1", "Cln_Darsad")
                    ' Stopping at Rows.Count - 2 skips the new-row line.
                    For z As Integer = 0 To G.Rows.Count - 2
                        ' "/" is the decimal separator typed in the grid, and it becomes "." so
                        ' Val can read it; "2/5" gives 2.5.
                        Dim AllJoz As Double = Val(G.Item("Cln_AllJoz" & s, z).Value.ToString.Replace("/", "."))
                        ' An empty DK cell counts as unchecked.
                        Dim DK As Boolean = G.Item("Cln_DK" & s, z).Value IsNot Nothing AndAlso G.Item("Cln_DK" & s, z).Value IsNot DBNull.Value AndAlso CBool(G.Item("Cln_DK" & s, z).Value)
                        cmd.Parameters.AddWithValue("@IdFormul", IdFormul)
                        cmd.Parameters.AddWithValue("@IdKala", CLng(G.Item("Cln_Code" & s, z).Value))
                        ' With DK checked, AllJoz is in part units: AllJoz 24 with KOL 1 and JOZ
                        ' 12 gives CountKol 2 and CountJoz 24. Unchecked, CountKol is AllJoz and
                        ' CountJoz is 0.
                        cmd.Parameters.AddWithValue("@CountKol", SqlDbType.Float).Value = If(DK, AllJoz * CDbl(G.Item("Cln_KOL" & s, z).Value) / CDbl(G.Item("Cln_JOZ" & s, z).Value), AllJoz)
                        cmd.Parameters.AddWithValue("@CountJoz", SqlDbType.Float).Value = If(DK, AllJoz, 0)
                        cmd.Parameters.AddWithValue("@Disc", If(G.Item("Cln_Disc" & s, z).Value Is Nothing OrElse G.Item("Cln_Disc" & s, z).Value Is DBNull.Value, "", G.Item("Cln_Disc" & s, z).Value.ToString))
                        ' If(value, "") turns a Nothing cell into "" before ToString, so an empty
                        ' price becomes 0.
                        cmd.Parameters.AddWithValue("@Fe", SqlDbType.Money).Value = Val(If(G.Item("Cln_Fe" & s, z).Value, "").ToString.Replace(",", ""))
                        ' True for DGV1 rows and False for DGV2 rows, which keeps raw materials
                        ' and products apart in the same table.
                        cmd.Parameters.AddWithValue("@isPrimKala", G Is DGV1)
                        cmd.Parameters.AddWithValue("@Darsad", SqlDbType.Float).Value = Val(If(G.Item(d, z).Value, "").ToString.Replace(",", "").Replace("/", "."))
                        cmd.ExecuteNonQuery()
                        ' Parameters are added again on each row, so they are cleared here to stop
                        ' the names repeating.
                        cmd.Parameters.Clear()
                    Next
                Next
            End Using
            ' The form closes only after the commit succeeds.
            ts.Commit()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Me.Close()
        Catch ex As Exception
            ' Any failure in the Try rolls back everything, including an update's delete of the
            ' old lines; the error is reported through GetError and the form stays open.
            ts.Rollback()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewFormulProduction", "Btnsave_Click")
        End Try
    End Sub

End Class
