''' <summary>
''' A settings dialog for store synchronisation that validates a few inputs on save and offers
''' one-click maintenance actions against the shared connection conectionBank. On save, it checks
''' the just-sync options and clamps the batch size, then sets SaveStat and closes without writing
''' any settings itself. The other buttons each ask for a Yes/No confirmation and then call a
''' private worker. Those workers clear sync identifiers, delete sync rows or raise flags in the
''' store tables, and return True or False. Every worker opens conectionBank if needed and closes it
''' on both the success and the error path, so the connection is left closed between actions. The
''' load handler runs the two checkbox handlers once so that the enabled and cleared states match
''' the initial check values.
''' </summary>
Public Class FrmStoreMoreConfig
    ''' <summary>
    ''' Becomes True only after BtnSave passes validation, just before the form closes. It stays
    ''' False for any other way of closing, so it can be read after Close to tell a confirmed save
    ''' from a cancel.
    ''' </summary>
    Public SaveStat As Boolean = False
    Private Sub TxtPachedSize_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPachedSize.KeyUp
        ' Strips every character outside 0-9 on each key release, so "1a2" becomes "12". Text is
        ' only reassigned when something was removed, and the caret is then moved to the end
        ' because replacing Text resets the selection.
        Dim digitsOnly As String = System.Text.RegularExpressions.Regex.Replace(TxtPachedSize.Text, "[^0-9]", "")
        If digitsOnly <> TxtPachedSize.Text Then
            TxtPachedSize.Text = digitsOnly
            TxtPachedSize.SelectionStart = TxtPachedSize.Text.Length
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' When just-sync mode is on, at least one of count or price must be ticked. Otherwise
            ' the user is told and the save is abandoned with SaveStat still False.
            If ChkJusSync.Checked = True Then
                If ChkJusSyncCount.Checked = False And ChkJusSyncPrice.Checked = False Then
                    MessageBox.Show("در صورتی که گزینه تغییر فروشگاه ساز به حالت فقط همگام سازی فعال شده است باید یکی از گزینه های قیمت و یا موجودی انتخاب شود ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' Batch size rules: blank becomes 50, zero becomes 1, and anything above 100 becomes
            ' 100, so "250" is saved as "100" and "0" as "1". The comparisons rely on implicit
            ' string-to-number conversion of the digits-only text.
            If String.IsNullOrEmpty(TxtPachedSize.Text.Trim) Then TxtPachedSize.Text = 50
            If TxtPachedSize.Text.Trim = 0 Then TxtPachedSize.Text = 1
            If TxtPachedSize.Text.Trim > 100 Then TxtPachedSize.Text = 100

            ' Nothing is persisted here. The form only records that the user confirmed and then
            ' closes.
            SaveStat = True
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnResetCategory_Click(sender As Object, e As EventArgs) Handles BtnResetCategory.Click
        Try
            ' Only a Yes answer runs the reset, and the success message appears only when
            ' ResetCategory returns True. Errors inside the worker are reported by the worker
            ' itself.
            If MessageBox.Show("برای تغییر دسته بندی ها به ارسال نشده مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If ResetCategory() Then
                    MessageBox.Show("همه دسته بندی های فروشگاه ساز به حالت ارسال نشده تغییر پیدا کرد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "BtnResetCategory_Click")
        End Try
    End Sub

    Private Function ResetCategory() As Boolean
        ' All four statements run inside one CommittableTransaction enlisted on the connection, so
        ' a failure in any of them rolls back the whole reset.
        Dim cmm As New Transactions.CommittableTransaction()
        Try
            If conectionBank.State <> ConnectionState.Open Then conectionBank.Open()
            conectionBank.EnlistTransaction(cmm)

            ' Clearing IdImage first and then deleting rows where both ids are null removes
            ' image-sync rows that never had an IdWpImage. Rows that do have one are kept, with
            ' only IdImage cleared.
            Using command As New SqlClient.SqlCommand("Update [StoreCategoryImageSync] Set IdImage=null", ConectionBank)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("Delete [StoreCategoryImageSync] Where IdImage is null And IdWpImage is null", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            ' Uses the same two-step pattern as the image rows. Category-sync rows without an IdWp
            ' are deleted, and the rest keep IdWp with IdCategory cleared.
            Using command As New SqlClient.SqlCommand("Update [StoreCategorySync] Set IdCategory=null", ConectionBank)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("Delete [StoreCategorySync] Where IdCategory is null And IdWp is null", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            ' The connection is closed after commit and after rollback alike, keeping it closed
            ' between actions.
            cmm.Commit()
            cmm.Dispose()
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()

            Return True
        Catch ex As Exception
            ' Undoes any of the updates and deletes that had already run before the failure, then
            ' logs the error through GetError and reports False.
            cmm.Rollback()
            cmm.Dispose()
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "ResetCategory")
            Return False
        End Try
    End Function

    Private Sub BtnResetProduct_Click(sender As Object, e As EventArgs) Handles BtnResetProduct.Click
        Try
            If MessageBox.Show("برای تغییر کالا ها به ارسال نشده مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If ResetProduct() Then
                    MessageBox.Show("همه کالاهای فروشگاه ساز به حالت ارسال نشده تغییر پیدا کرد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "BtnResetProduct_Click")
        End Try
    End Sub

    Private Function ResetProduct() As Boolean
        ' One transaction covers the image-sync cleanup, the IdWp clearing on simple and variable
        ' products, and the removal of every StoreProductUnit row. Either all of them apply or
        ' none do.
        Dim cmm As New Transactions.CommittableTransaction()
        Try
            If conectionBank.State <> ConnectionState.Open Then conectionBank.Open()
            conectionBank.EnlistTransaction(cmm)
            Using command As New SqlClient.SqlCommand("Update [StoreProductImageSync] Set IdImage=null", ConectionBank)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("Delete [StoreProductImageSync] Where IdImage is null And IdWpImage is null", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            ' Clearing IdWp on both product tables marks every simple and variable product as not
            ' yet sent.
            Using command As New SqlClient.SqlCommand("Update [StoreDefineProduct] Set IdWp=null", ConectionBank)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("Update [StoreDefineVariableProduct] Set IdWp=null", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            ' Has no Where clause, so every unit row is removed.
            Using command As New SqlClient.SqlCommand("Delete [StoreProductUnit]", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            cmm.Commit()
            cmm.Dispose()
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()

            Return True
        Catch ex As Exception
            cmm.Rollback()
            cmm.Dispose()
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "ResetProduct")
            Return False
        End Try
    End Function

    Private Sub BtnResetCategoryProductR_Click(sender As Object, e As EventArgs) Handles BtnResetCategoryProductR.Click
        Try
            If MessageBox.Show("برای تغییر رابطه کالا و دسته بندی به ارسال نشده مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If ResetCategoryProductR() Then
                    MessageBox.Show("رابطه کالا و دسته بندی به ارسال نشده تغییر پیدا کرد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "BtnResetCategoryProductR_Click")
        End Try
    End Sub

    Private Function ResetCategoryProductR() As Boolean
        Try
            If conectionBank.State <> ConnectionState.Open Then conectionBank.Open()
            ' A single statement that removes every row of the product-category relation sync
            ' table. Because it is one statement, no explicit transaction is used.
            Using command As New SqlClient.SqlCommand("Delete StoreProductCategoryRSync", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            Return True
        Catch ex As Exception
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "ResetCategoryProductR")
            Return False
        End Try
    End Function

    Private Sub BtnAttribute_Click(sender As Object, e As EventArgs) Handles BtnAttribute.Click
        Try
            If MessageBox.Show("برای تغییر ویژگی ها به ارسال نشده مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If ResetAttribuete() Then
                    MessageBox.Show("همه ویژگی ها به ارسال نشده تغییر پیدا کرد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "BtnAttribute_Click")
        End Try
    End Sub

    Private Function ResetAttribuete() As Boolean
        Try
            If conectionBank.State <> ConnectionState.Open Then conectionBank.Open()
            ' Clears IdWp on both attribute tables. These two updates run without a transaction,
            ' so if the second fails, the first stays applied.
            Using command As New SqlClient.SqlCommand("Update StoreDefineAttribute Set IdWp=null", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            Using command As New SqlClient.SqlCommand("Update StoreDefineAttributeV Set IdWp=null", ConectionBank)
                command.ExecuteNonQuery()
            End Using

            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            Return True
        Catch ex As Exception
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "ResetAttribuete")
            Return False
        End Try
    End Function

    Private Sub BtnDeleteUnCategory_Click(sender As Object, e As EventArgs) Handles BtnDeleteUnCategory.Click
        ' Unlike the other buttons, this handler has no Try block of its own and relies on
        ' DeleteUnCategoryProduct catching and logging its errors.
        If MessageBox.Show("برای حذف کالاهای بدون دسته بندی از وب سایت مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            If DeleteUnCategoryProduct() Then
                MessageBox.Show("همه کالاهای بدون دسته بندی به حالت خذف شده تغییر پیدا کرد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Function DeleteUnCategoryProduct() As Boolean
        Try
            If conectionBank.State <> ConnectionState.Open Then conectionBank.Open()
            ' Rows are not removed. The statement sets DeleteStat=1 on every product whose IdKala
            ' has no row in CatalogKalaCategoryR.
            Using command As New SqlClient.SqlCommand("Update StoreDefineProduct Set DeleteStat=1 Where IdKala not in (Select Distinct Idkala From CatalogKalaCategoryR)", ConectionBank)
                command.ExecuteNonQuery()
            End Using
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            Return True
        Catch ex As Exception
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "DeleteUnCategoryProduct")
            Return False
        End Try
    End Function

    Private Sub BtnForceUpdate_Click(sender As Object, e As EventArgs) Handles BtnForceUpdate.Click
        Try
            If MessageBox.Show("برای بروزرسانی اجباری قیمت و موجودی مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If ForceUpdate() Then
                    MessageBox.Show("بروزرسانی اجباری قیمت و موجودی با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "BtnForceUpdate_Click")
        End Try
    End Sub

    Private Function ForceUpdate() As Boolean
        Try
            If conectionBank.State <> ConnectionState.Open Then conectionBank.Open()
            ' Sets UpdateStat=1 on every simple and variable product, flagging each one for a
            ' price and stock update.
            Using command As New SqlClient.SqlCommand("Update StoreDefineProduct Set UpdateStat=1", ConectionBank)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("Update StoreDefineVariableProduct Set UpdateStat=1", ConectionBank)
                command.ExecuteNonQuery()
            End Using
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            Return True
        Catch ex As Exception
            If conectionBank.State = ConnectionState.Open Then conectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreMoreConfig", "ForceUpdate")
            Return False
        End Try
    End Function

    Private Sub ChkAutoUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAutoUpdate.CheckedChanged
        ' Turning auto update off disables the group, resets the period to 0 and unchecks the
        ' update-all option. Turning it back on only re-enables the group and leaves those values
        ' as they were.
        If ChkAutoUpdate.Checked = True Then
            GrBoxUpdate.Enabled = True
        Else
            GrBoxUpdate.Enabled = False
            TxtAutoUpdatePeriod.Text = 0
            ChkAutoUpdateAll.Checked = False
        End If
    End Sub

    Private Sub FrmStoreMoreConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Calls both handlers with Nothing to align the dependent controls with whatever check
        ' values the form starts with. This works because neither handler reads sender or e.
        ChkAutoUpdate_CheckedChanged(Nothing, Nothing)
        ChkJusSync_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub BtnUp_Click(sender As Object, e As EventArgs) Handles BtnUp.Click
        ' The period is kept at 48 or below: 47 steps to 48, and 48 stays. From the 0 left by
        ' disabling auto update, one press gives 1.
        If CInt(TxtAutoUpdatePeriod.Text) + 1 > 48 Then Exit Sub
        TxtAutoUpdatePeriod.Text = CInt(TxtAutoUpdatePeriod.Text) + 1
    End Sub

    Private Sub BtnDown_Click(sender As Object, e As EventArgs) Handles BtnDown.Click
        ' The period is kept at 1 or above: 2 steps to 1, and 1 stays. A value of 0 also stays,
        ' because 0 - 1 is below 1.
        If CInt(TxtAutoUpdatePeriod.Text) - 1 < 1 Then Exit Sub
        TxtAutoUpdatePeriod.Text = CInt(TxtAutoUpdatePeriod.Text) - 1
    End Sub

    Private Sub ChkJusSync_CheckedChanged(sender As Object, e As EventArgs) Handles ChkJusSync.CheckedChanged
        ' Switching just-sync off unchecks and disables count and price, so BtnSave's requirement
        ' of at least one ticked option applies only while just-sync is on.
        If ChkJusSync.Checked = False Then
            ChkJusSyncCount.Checked = False
            ChkJusSyncCount.Enabled = False
            ChkJusSyncPrice.Checked = False
            ChkJusSyncPrice.Enabled = False
        Else
            ChkJusSyncCount.Enabled = True
            ChkJusSyncPrice.Enabled = True
        End If
    End Sub
End Class
