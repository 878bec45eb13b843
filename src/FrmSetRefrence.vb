' Assigns account reference codes to several kinds of records and registers them in Define_Coding,
' driven by a form with one checkbox and one account field per category. Typing in an account
' field opens the Moein_List picker dialog; after it closes, the shared temp variables fill that
' category's reference, label and group, kol and moein id fields. BtnSave_Click then goes through
' the checked categories in a fixed order: buyers, sellers, buyer-sellers, others, main groups,
' received cheques, paid cheques, boxes and banks. For most categories, the first step stamps a
' reference built from the chosen code plus each row's Id onto the source table. A second step in
' the same transaction copies the new rows into Define_Coding. Both cheque categories only rewrite
' refrence in Chk_Get_Pay and add nothing to Define_Coding.
Imports System.Transactions
Imports System.Data.SqlClient
Public Class FrmSetRefrence

    ''' <summary>
    ''' Opens the picker seeded with the key just typed and copies its result into the buyer fields
    ''' only when temprefrence is not empty, so cancelling or picking nothing leaves the previous
    ''' buyer values in place.
    ''' </summary>
    Private Sub TxtBuyer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBuyer.KeyPress
        Dim frm As New Moein_List()
        ' The single typed character becomes the picker's starting search text. Typing "a" opens
        ' the list already filtered by "a".
        frm.TxtSearch.Text = e.KeyChar
        ' ShowDialog is modal, so the shared temp variables are read only after the picker has
        ' closed.
        frm.ShowDialog()
        frm.Dispose()
        If temprefrence <> "" Then
            TxtBuyer.Text = temprefrence
            LblBuyer.Text = tempNameMoein
            ' These three ids are the values BtnSave_Click later passes as @idKol, @Idgroup and
            ' @Idmoein for the buyer rows it inserts into Define_Coding.
            TxtKolBuyer.Text = tempidkol
            TxtGroupBuyer.Text = tempidGroup
            TxtMoeinBuyer.Text = tempidMoein
        End If

    End Sub

    ''' <summary>
    ''' Applies each checked category in turn, each in its own CommittableTransaction. A failure
    ''' rolls back only that category; categories already committed stay. Exceptions are caught per
    ''' category, and each shows a failure message.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Set by any category's catch block. It suppresses the final success message, but later
        ' checked categories still run after a failure.
        Dim failed As Boolean = False
        If Chk_Buyer.Checked = True Then
            ' A new transaction per category, so a buyer failure cannot undo work already
            ' committed for another category, or the other way round.
            Dim trans As New CommittableTransaction()
            Try
                ' ConectionBank is shared and is opened only when closed. This method never closes
                ' it, so it stays open for the next category and after the click.
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ' Enlisting puts the update and the insert below under this one transaction, so
                ' both commit together or both roll back.
                ConectionBank.EnlistTransaction(trans)
                ' The new refrence is the typed code followed by the last four digits of Id padded
                ' with zeros. With code 1010 and Id 7, CONCAT gives 0000007, RIGHT keeps 0007, and
                ' the result is 10100007. Id 12345 keeps only 2345, the same suffix as Id 2345.
                ' Every row with this exact flag combination is rewritten, including rows that
                ' already had a reference.
                Using com As New SqlClient.SqlCommand("Update define_people set refrence=concat(@Refrence, RIGHT(CONCAT('000000',Id),4)) where Buyer=1 and Seller=0 and Other=0", ConectionBank)
                    ' Trim removes surrounding spaces. An empty field gives references made of the
                    ' four-digit suffix alone.
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtBuyer.Text))
                    com.ExecuteNonQuery()
                End Using
                ' This must run after the update above, because it copies the refrence just
                ' written to Define_People. Only rows with exactly this flag combination are read.
                ' A party whose refrence already has a Define_Coding row (from an earlier save) is
                ' skipped, so a second save adds rows only for new parties.
                Using comm As New SqlClient.SqlCommand("insert into Define_Coding ([Idgroup] ,[idKol] ,[Idmoein] ,[Nam] ,[D_date] ,[refrence] ,[Active] ,[IdTafsil] ,[moein] ,[tafsil] ) select [Idgroup]= @Idgroup ,[idKol] = @idKol ,[Idmoein] = @Idmoein ,[Nam] ,[D_date] =@D_date ,[refrence] ,[Active]=1 ,[IdTafsil]='' ,[moein]='' ,[tafsil]='' from Define_People where Buyer=1 and Seller=0 and Other=0 and not exists (select 1 from Define_Coding where Define_Coding.refrence = Define_People.refrence)", ConectionBank)
                    ' These ids come from the picker result stored in the hidden buyer fields.
                    ' Every inserted row gets the same group, kol and moein.
                    comm.Parameters.AddWithValue("@Idgroup", Trim(TxtGroupBuyer.Text))
                    comm.Parameters.AddWithValue("@idKol", Trim(TxtKolBuyer.Text))
                    comm.Parameters.AddWithValue("@Idmoein", Trim(TxtMoeinBuyer.Text))
                    ' CStr turns today's date, without a time part, into text using the current
                    ' culture's date format. That text is what D_date stores.
                    comm.Parameters.AddWithValue("@D_date", CStr(Now.Date))
                    comm.ExecuteNonQuery()
                End Using
                ' Nothing from this category becomes permanent until this commit succeeds.
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                ' Rolls back both statements of this category only. Earlier categories have
                ' already committed and stay.
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Same two steps as the buyer block, but for rows flagged only as seller. The code and ids
        ' come from the seller fields.
        If Chk_Seller.Checked = True Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' Buyer=0, Seller=1, Other=0. Like the buyer update, this rewrites refrence for
                ' every matching row.
                Using com As New SqlClient.SqlCommand("Update define_people set refrence=concat(@Refrence,RIGHT(CONCAT('000000',Id),4)) where Buyer=0 and Seller=1 and Other=0", ConectionBank)
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtSeller.Text))
                    com.ExecuteNonQuery()
                End Using
                ' Same not-exists guard, keyed on the refrence just written, so only sellers with
                ' no Define_Coding row yet are inserted.
                Using comm As New SqlClient.SqlCommand("insert into Define_Coding ([Idgroup] ,[idKol] ,[Idmoein] ,[Nam] ,[D_date] ,[refrence] ,[Active],[IdTafsil] ,[moein] ,[tafsil] ) select [Idgroup]= @Idgroup ,[idKol] = @idKol ,[Idmoein] = @Idmoein ,[Nam] ,[D_date] =@D_date ,[refrence] ,[Active]=1 ,[IdTafsil]='' ,[moein]='' ,[tafsil]='' from Define_People where Buyer=0 and Seller=1 and Other=0 and not exists (select 1 from Define_Coding where Define_Coding.refrence = Define_People.refrence)", ConectionBank)
                    comm.Parameters.AddWithValue("@Idgroup", Trim(TxtGroupSeller.Text))
                    comm.Parameters.AddWithValue("@idKol", Trim(TxtKolSeller.Text))
                    comm.Parameters.AddWithValue("@Idmoein", Trim(TxtMoeinSeller.Text))
                    comm.Parameters.AddWithValue("@D_date", CStr(Now.Date))
                    comm.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Rows flagged as both buyer and seller. Define_People rows with any flag combination
        ' other than the four used by these blocks, such as Buyer=1 and Other=1, are never touched
        ' by this form.
        If Chk_both.Checked = True Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' Same reference formula. The code comes from TxtBoth, so for example 2020 with Id
                ' 45 gives 20200045.
                Using com As New SqlClient.SqlCommand("Update define_people set refrence=concat(@Refrence, RIGHT(CONCAT('000000',Id),4)) where Buyer=1 and Seller=1 and Other=0", ConectionBank)
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtBoth.Text))
                    com.ExecuteNonQuery()
                End Using
                Using comm As New SqlClient.SqlCommand("insert into Define_Coding ([Idgroup] ,[idKol] ,[Idmoein] ,[Nam] ,[D_date] ,[refrence] ,[Active],[IdTafsil] ,[moein] ,[tafsil] ) select [Idgroup]= @Idgroup ,[idKol] = @idKol ,[Idmoein] = @Idmoein ,[Nam] ,[D_date] =@D_date ,[refrence] ,[Active]=1 ,[IdTafsil]='' ,[moein]='' ,[tafsil]='' from Define_People where Buyer=1 and Seller=1 and Other=0 and not exists (select 1 from Define_Coding where Define_Coding.refrence = Define_People.refrence)", ConectionBank)
                    comm.Parameters.AddWithValue("@Idgroup", Trim(TxtGroupBoth.Text))
                    comm.Parameters.AddWithValue("@idKol", Trim(TxtKolBoth.Text))
                    comm.Parameters.AddWithValue("@Idmoein", Trim(TxtMoeinBoth.Text))
                    comm.Parameters.AddWithValue("@D_date", CStr(Now.Date))
                    comm.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Rows flagged only as Other. Note that this test uses Checked directly, which is
        ' equivalent to the = True form above.
        If Chk_Other.Checked Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' Buyer=0, Seller=0, Other=1, with the code taken from TxtOther.
                Using com As New SqlClient.SqlCommand("Update define_people set refrence=concat(@Refrence, RIGHT(CONCAT('000000',Id),4)) where Buyer=0 and Seller=0 and Other=1", ConectionBank)
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtOther.Text))
                    com.ExecuteNonQuery()
                End Using
                Using comm As New SqlClient.SqlCommand("insert into Define_Coding ([Idgroup] ,[idKol] ,[Idmoein] ,[Nam] ,[D_date] ,[refrence] ,[Active],[IdTafsil] ,[moein] ,[tafsil] ) select [Idgroup]= @Idgroup ,[idKol] = @idKol ,[Idmoein] = @Idmoein ,[Nam] ,[D_date] =@D_date ,[refrence] ,[Active]=1 ,[IdTafsil]='' ,[moein]='' ,[tafsil]='' from Define_People where Buyer=0 and Seller=0 and Other=1 and not exists (select 1 from Define_Coding where Define_Coding.refrence = Define_People.refrence)", ConectionBank)
                    comm.Parameters.AddWithValue("@Idgroup", Trim(TxtGroupOther.Text))
                    comm.Parameters.AddWithValue("@idKol", Trim(TxtKolOther.Text))
                    comm.Parameters.AddWithValue("@Idmoein", Trim(TxtMoeinOther.Text))
                    comm.Parameters.AddWithValue("@D_date", CStr(Now.Date))
                    comm.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Main groups come from define_OneGroup rather than Define_People, and no flag filter
        ' applies.
        If Chk_MainGroup.Checked Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' No WHERE clause, so every row in define_OneGroup is updated. idtafsil gets the
                ' same four-digit suffix that ends the reference. Id 3 gives idtafsil 0003 and
                ' refrence code plus 0003.
                Using com As New SqlClient.SqlCommand("Update define_OneGroup set refrence=concat(@Refrence, RIGHT(CONCAT('000000',Id),4)),idtafsil= RIGHT(CONCAT('000000',Id),4) ", ConectionBank)
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtMainGroup.Text))
                    com.ExecuteNonQuery()
                End Using
                ' This insert differs from the people inserts: Nam comes from NamOne, IdTafsil is
                ' copied from the idtafsil set just above instead of left blank, and D_date is
                ' written as an empty string. That is why no @D_date parameter is added.
                Using comm As New SqlClient.SqlCommand("insert into Define_Coding ([Idgroup] ,[idKol] ,[Idmoein] ,[Nam] ,[D_date] ,[refrence] ,[Active],[IdTafsil] ,[moein] ,[tafsil] ) select [Idgroup]= @Idgroup ,[idKol] = @idKol ,[Idmoein] = @Idmoein ,[NamOne] AS Nam  ,[D_date] ='' ,[refrence] ,[Active]=1 ,[IdTafsil] ,[moein]='' ,[tafsil]='' from define_OneGroup where not exists (select 1 from Define_Coding where Define_Coding.refrence = define_OneGroup.refrence)", ConectionBank)
                    comm.Parameters.AddWithValue("@Idgroup", Trim(TxtGroupMainGroup.Text))
                    comm.Parameters.AddWithValue("@idKol", Trim(TxtKolMainGroup.Text))
                    comm.Parameters.AddWithValue("@Idmoein", Trim(TxtMoeinMainGroup.Text))
                    comm.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Received cheques live in Chk_Get_Pay. Their refrence is set to a code as is, with no Id
        ' suffix, and no Define_Coding row is created.
        If Chk_GetChk.Checked Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' Current_State 0 and 4 both match, but only for active rows with Current_Kind 0.
                Using com As New SqlClient.SqlCommand("Update Chk_Get_Pay set refrence=@Refrence WHERE (Activ =1 AND Current_Kind =0 And (Current_State =0 or Current_State =4))", ConectionBank)
                    ' Every matching cheque gets exactly the trimmed TxtGetChk text as its
                    ' reference.
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtGetChk.Text))
                    com.ExecuteNonQuery()
                End Using
                ' A fixed literal code is concatenated into the SQL rather than passed as a
                ' parameter. It applies to Kind=0, Type=11, Number_Type=0 cheques not in state 3,
                ' either with Current_Kind 0, or with Current_Kind 1 and a nonzero
                ' Current_Number_Type. Because it runs after the first update, rows matching both
                ' end up with this literal.
                Using com As New SqlClient.SqlCommand("Update Chk_Get_Pay set refrence='" & Trim("1030010002") & "' WHERE (Kind = 0 AND Current_Kind = 0 AND [Type] = 11	AND Number_Type = 0 AND Current_State <> 3) or ( Kind = 0 AND Current_Kind = 1 AND [Type] = 11 AND Number_Type = 0 AND Current_State <> 3	AND Current_Number_Type <> 0)", ConectionBank)
                    com.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Paid cheques follow the same two-step pattern as received ones, using TxtPayChk and a
        ' different fixed code.
        If Chk_PayCk.Checked Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' Current_Kind must be 1 and must equal Kind, so only rows with Kind=1 as well are
                ' matched, and only if active and in Current_State 0.
                Using com As New SqlClient.SqlCommand("Update Chk_Get_Pay set refrence=@Refrence WHERE (Activ =1 AND Current_Kind =1 And Current_State =0 ) AND (Current_Kind =Kind)", ConectionBank)
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtPayChk.Text))
                    com.ExecuteNonQuery()
                End Using
                ' Overrides the reference for every Kind=1, Type=11, Number_Type=0 cheque not in
                ' state 3, whatever its active flag or Current_Kind. It runs second, so it wins on
                ' any overlap with the update above.
                Using com As New SqlClient.SqlCommand("Update Chk_Get_Pay set refrence='" & Trim("3020010002") & "' WHERE (Kind = 1 AND [Type] = 11 AND Number_Type = 0 AND Current_State <> 3)", ConectionBank)
                    com.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Boxes: every define_Box row is stamped and the new ones are registered, like the people
        ' categories but with no flag filter.
        If Chk_Box.Checked Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' No WHERE clause, so all box rows receive the code from TxtBox plus their own
                ' four-digit Id suffix.
                Using com As New SqlClient.SqlCommand("Update define_Box set refrence=concat(@Refrence, RIGHT(CONCAT('000000',Id),4))", ConectionBank)
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtBox.Text))
                    com.ExecuteNonQuery()
                End Using
                ' Only boxes whose new refrence has no Define_Coding row are inserted. IdTafsil,
                ' moein and tafsil are written as empty strings.
                Using comm As New SqlClient.SqlCommand("insert into Define_Coding ([Idgroup] ,[idKol] ,[Idmoein] ,[Nam] ,[D_date] ,[refrence] ,[Active],[IdTafsil] ,[moein] ,[tafsil] ) select [Idgroup]= @Idgroup ,[idKol] = @idKol ,[Idmoein] = @Idmoein ,[Nam] ,[D_date] =@D_date ,[refrence] ,[Active]=1 ,[IdTafsil]='' ,[moein]='' ,[tafsil]='' from Define_Box where not exists (select 1 from Define_Coding where Define_Coding.refrence = Define_Box.refrence)", ConectionBank)
                    comm.Parameters.AddWithValue("@Idgroup", Trim(TxtGroupBox.Text))
                    comm.Parameters.AddWithValue("@idKol", Trim(TxtKolBox.Text))
                    comm.Parameters.AddWithValue("@Idmoein", Trim(TxtMoeinBox.Text))
                    comm.Parameters.AddWithValue("@D_date", CStr(Now.Date))
                    comm.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' Banks get the same treatment as boxes, reading define_Bank and the bank fields.
        If Chk_Bank.Checked Then
            Dim trans As New CommittableTransaction()
            Try
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                ConectionBank.EnlistTransaction(trans)

                ' Every define_Bank row is rewritten. With code 5050 and Id 12, the result is
                ' 50500012.
                Using com As New SqlClient.SqlCommand("Update define_Bank set refrence=concat(@Refrence, RIGHT(CONCAT('000000',Id),4))", ConectionBank)
                    com.Parameters.AddWithValue("@Refrence", Trim(TxtBank.Text))
                    com.ExecuteNonQuery()
                End Using
                ' Registers banks whose refrence is not yet in Define_Coding, using the ids chosen
                ' through TxtBank's picker.
                Using comm As New SqlClient.SqlCommand("insert into Define_Coding ([Idgroup] ,[idKol] ,[Idmoein] ,[Nam] ,[D_date] ,[refrence] ,[Active],[IdTafsil] ,[moein] ,[tafsil] ) select [Idgroup]= @Idgroup ,[idKol] = @idKol ,[Idmoein] = @Idmoein ,[Nam] ,[D_date] =@D_date  ,[refrence] ,[Active]=1 ,[IdTafsil]='' ,[moein]='' ,[tafsil]='' from Define_Bank where not exists (select 1 from Define_Coding where Define_Coding.refrence = Define_Bank.refrence)", ConectionBank)
                    comm.Parameters.AddWithValue("@Idgroup", Trim(TxtGroupBank.Text))
                    comm.Parameters.AddWithValue("@idKol", Trim(TxtKolBank.Text))
                    comm.Parameters.AddWithValue("@Idmoein", Trim(TxtMoeinBank.Text))
                    comm.Parameters.AddWithValue("@D_date", CStr(Now.Date))
                    comm.ExecuteNonQuery()
                End Using
                trans.Commit()
                trans.Dispose()
            Catch ex As Exception
                trans.Rollback()
                trans.Dispose()
                ' This failure message covers just the bank category.
                MessageBox.Show("عملیات با خطا مواجه گردید", "ناموفق")
                failed = True
            End Try
        End If
        ' This is shown only when no category failed.
        If Not failed Then MessageBox.Show("عملیات با موفقیت به اتمام رسید", "موفق")
    End Sub

    ''' <summary>
    ''' Same picker flow as the buyer field. It fills the seller fields that the seller block of
    ''' BtnSave_Click reads.
    ''' </summary>
    Private Sub TxtSeller_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSeller.KeyPress
        Dim frm As New Moein_List()
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        frm.Dispose()
        If temprefrence <> "" Then
            TxtSeller.Text = temprefrence
            LblSeller.Text = tempNameMoein
            TxtKolSeller.Text = tempidkol
            TxtGroupSeller.Text = tempidGroup
            TxtMoeinSeller.Text = tempidMoein
        End If
    End Sub

    ''' <summary>
    ''' Picker flow for the buyer-and-seller category. Its ids are used for rows with Buyer=1 and
    ''' Seller=1.
    ''' </summary>
    Private Sub TxtBoth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBoth.KeyPress
        Dim frm As New Moein_List()
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        frm.Dispose()
        If temprefrence <> "" Then
            TxtBoth.Text = temprefrence
            LblBoth.Text = tempNameMoein
            TxtKolBoth.Text = tempidkol
            TxtGroupBoth.Text = tempidGroup
            TxtMoeinBoth.Text = tempidMoein
        End If
    End Sub

    ''' <summary>
    ''' Picker flow for the Other category's account and ids.
    ''' </summary>
    Private Sub TxtOther_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOther.KeyPress
        Dim frm As New Moein_List()
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        frm.Dispose()
        If temprefrence <> "" Then
            TxtOther.Text = temprefrence
            LblOther.Text = tempNameMoein
            TxtKolOther.Text = tempidkol
            TxtGroupOther.Text = tempidGroup
            TxtMoeinOther.Text = tempidMoein
        End If
    End Sub

    ''' <summary>
    ''' Picker flow for main groups. The chosen code also prefixes idtafsil-based references in
    ''' define_OneGroup.
    ''' </summary>
    Private Sub TxtMainGroup_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMainGroup.KeyPress
        Dim frm As New Moein_List()
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        frm.Dispose()
        If temprefrence <> "" Then
            TxtMainGroup.Text = temprefrence
            LblMainGroup.Text = tempNameMoein
            TxtKolMainGroup.Text = tempidkol
            TxtGroupMainGroup.Text = tempidGroup
            TxtMoeinMainGroup.Text = tempidMoein
        End If

    End Sub

    ''' <summary>
    ''' Picker flow for the box account, whose code and ids feed the define_Box update and insert.
    ''' </summary>
    Private Sub TxtBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBox.KeyPress
        Dim frm As New Moein_List()
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        frm.Dispose()
        If temprefrence <> "" Then
            TxtBox.Text = temprefrence
            LblBox.Text = tempNameMoein
            TxtKolBox.Text = tempidkol
            TxtGroupBox.Text = tempidGroup
            TxtMoeinBox.Text = tempidMoein
        End If
    End Sub

    ''' <summary>
    ''' Picker flow for the bank account, read by the last category that BtnSave_Click processes.
    ''' </summary>
    Private Sub TxtBank_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBank.KeyPress
        Dim frm As New Moein_List()
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        frm.Dispose()
        If temprefrence <> "" Then
            TxtBank.Text = temprefrence
            LblBank.Text = tempNameMoein
            TxtKolBank.Text = tempidkol
            TxtGroupBank.Text = tempidGroup
            TxtMoeinBank.Text = tempidMoein
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without saving. Anything already committed by an earlier save click stays in
    ''' the database.
    ''' </summary>
    Private Sub BtnCacel_Click(sender As Object, e As EventArgs) Handles BtnCacel.Click
        Me.Close()
    End Sub
End Class
