Imports System.Data.SqlClient

''' <summary>
''' Makes temporary documents (SanadState 1) permanent (SanadState 2) up to the date in FarsiDate1,
''' as FrmConvertpishSanadToTemp makes drafts temporary. Only balanced documents (debit total
''' equal to credit total) are converted. FrmSodorPrimaryAndEnd sets StateConvert when the
''' closing entry waits on them, and may lock FarsiDate1 to its own date.
''' </summary>
Public Class FrmConvertTemSanadToPermanent

    ''' <summary>
    ''' Callers set this before showing the form. When it is True and any documents are still
    ''' temporary after the update, the message reports how many were left instead of how many were
    ''' converted.
    ''' </summary>
    Public StateConvert As Boolean = False

    Private Sub FrmConvertTemSanadToPermanent_Load(sender As Object, e As EventArgs) Handles Me.Load
        TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تبدیل اسناد موقت به دائم", "ورود", "", "")
        ' Shows the highest id and latest date among permanent documents, so the user can see
        ' where the permanent range currently ends.
        GetLatestDateAndNumberSanad()
        ' A date is filled in only when the box is empty, so a date the caller already put there
        ' is kept.
        If String.IsNullOrEmpty(FarsiDate1.ThisText) Then FarsiDate1.ThisText = GetDate(0)
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' This only controls whether the date can be edited. The conversion reads FarsiDate1
        ' whether or not RadioButton1 is checked.
        FarsiDate1.Enabled = RadioButton1.Checked
    End Sub

    Private Sub GetLatestDateAndNumberSanad()
        Try
            ' With no permanent documents, isnull turns both maxima into 0, so both boxes show 0.
            Using Da As New SqlDataAdapter("select isnull(max(idmanualsanad),0) as Id,isnull(max(D_Date),0) as D_date from ListsanadDouble where SanadState=2", DataSource)
                Dim Dt As New DataTable
                Da.Fill(Dt)
                If Dt.Rows.Count > 0 Then
                    Txtsanad.Text = Dt.Rows(0)("Id").ToString
                    TxtDate.Text = Dt.Rows(0)("D_date").ToString
                End If
            End Using
        Catch ex As Exception
            ' On failure the two text boxes keep whatever they held before.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertTemSanadToPermanent", "GetLatestDateAndNumberSanad")
        End Try
    End Sub

    Private Sub BtnConvertTempToPerm_Click(sender As Object, e As EventArgs) Handles BtnConvertTempToPerm.Click
        ' Both statements run on the shared connection inside one transaction. The count therefore
        ' sees the update's result, and a rollback undoes the update.
        Dim T As New Transactions.CommittableTransaction
        Try
            ' The connection must be open before it can be enlisted in the transaction.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(T)
            Dim Converted As Integer, Left As Integer
            ' The subquery totals Bed minus Bes over each temporary document's items, and only
            ' documents whose total is 0 qualify. Debits 500 and 300 against a credit of 800 give
            ' 0, so that document converts. A debit of 500 against a credit of 400 gives 100, so
            ' it stays temporary.
            Using Cmd As New SqlCommand("Update listsanaddouble set SanadState=2 where SanadState=1 and Active=1 and D_date<=@D_date and idmanualsanad in " &
                                        "(select IdListSanad from (select Mandeh=(sum(Bed)-sum(Bes)),IdListSanad from ListsanadDouble inner join itemsanaddouble on ListsanadDouble.IdManualSanad=ItemSanadDouble.IdListSanad where SanadState=1 group by ItemSanadDouble.IdListSanad) as d where d.Mandeh=0)", ConectionBank)
                ' A null date text is sent as an empty string rather than DBNull.
                Cmd.Parameters.AddWithValue("@D_date", If(FarsiDate1.ThisText, ""))
                Converted = Cmd.ExecuteNonQuery()
            End Using
            ' This count runs after the update, so it covers only the active temporary documents
            ' in range that were not balanced.
            Using Cmd As New SqlCommand("select count(*) from ListsanadDouble where SanadState=1 and Active=1 and D_date<=@D_date", ConectionBank)
                Cmd.Parameters.AddWithValue("@D_date", If(FarsiDate1.ThisText, ""))
                Left = CInt(Cmd.ExecuteScalar())
            End Using
            T.Commit()
            T.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The log records the date limit and the number of documents converted.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تبدیل اسناد موقت به دائم", "تبدیل", "تا تاریخ " & FarsiDate1.ThisText & " : " & Converted & " سند", "")
            ' From the closing entry, the documents left temporary (not balanced) are named, since
            ' they keep the closing entry from being issued.
            If StateConvert And Left > 0 Then
                MessageBox.Show(Left & " سند موقت به دلیل تراز نبودن بدهکار و بستانکار دائم نشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(Converted & " سند به دائم تبدیل شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' The form closes only on success. After an error it stays open for another try.
            Me.Close()
        Catch ex As Exception
            ' The rollback restores SanadState on every row the update changed.
            T.Rollback()
            T.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertTemSanadToPermanent", "BtnConvertTempToPerm_Click")
        End Try
    End Sub
End Class
