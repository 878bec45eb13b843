' Promotes balanced temporary accounting documents to permanent. On load it checks the user's
' access code for "F185" and logs the entry. It then shows the latest permanent document number
' and date, and sets the date picker to today. The button runs one UPDATE on the shared
' ConectionBank connection, opening it only if it is closed and closing it afterwards whether the
' update succeeds or fails.
Imports System.Data
Imports System.Data.SqlClient
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Text.RegularExpressions

Public Class FrmConvertpishSanadToTemp
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            FarsiDate1.Enabled = True
            ' Each time the option is rechecked, the picker is re-enabled and reset to GetDate(0),
            ' discarding any date chosen earlier.
            FarsiDate1.ThisText = PublicFunction.GetDate(0)

        Else
            FarsiDate1.Enabled = False
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Both maxima are taken independently over SanadState=1 rows, so the number and date shown may
    ''' come from different documents. When there are none, isnull makes both fields show 0.
    ''' </summary>
    Private Sub GetLatestDateAndNumberSanad()
        Try
            Dim text As String = "select isnull(max(idmanualsanad),0) as Id,isnull(max(D_Date),0) as D_date from ListsanadDouble where SanadState=1"
            Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter(text, ConectionBank)
            Dim dataSet As DataSet = New DataSet()

            dataAdapter.Fill(dataSet, "list")

            ' An aggregate query without GROUP BY returns one row, so this branch runs whenever
            ' Fill succeeds.
            If dataSet.Tables("list").Rows.Count > 0 Then

                Txtsanad.Text = CStr(dataSet.Tables("list").Rows(0)("Id"))
                TxtDate.Text = CStr(dataSet.Tables("list").Rows(0)("D_date"))

            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertTemSanadToPermanent", "GetLatestDateAndNumberSanad")


        End Try
    End Sub
    Private Sub FrmConvertpishSanadToTemp_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The form stays hidden during the access check so that a refused user sees only the
        ' message box.
        Me.Hide()
        Access_Form = PublicFunction.Get_Access_Form("F185")

        ' "-1" skips the checks and only logs the entry. An empty code means no access is
        ' assigned, and a code starting with 0 means access is blocked.
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            ElseIf CDbl(Access_Form.Substring(0, 1)) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تبدیل اسناد موقت به دائم", "ورود", "", "")
            End If
        Else
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تبدیل اسناد موقت به دائم", "ورود", "", "")
        End If
        Me.Show()
        GetLatestDateAndNumberSanad()
        FarsiDate1.ThisText = PublicFunction.GetDate(0)
    End Sub
    Private Sub BtnConvertTempToPerm_Click(sender As Object, e As EventArgs) Handles BtnConvertTempToPerm.Click
        Dim T As Transactions.CommittableTransaction
        T = New Transactions.CommittableTransaction
        Try

            Dim w As String
            w = " and D_date<=@D_date"
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If

            ' Only documents whose items have Bed total minus Bes total equal to 0 qualify. For
            ' example, items 500/0 and 0/500 give Mandeh 0, so the document is promoted, while
            ' 500/300 leaves it temporary. The inner join excludes documents with no items.
            Using BtnConvetTempToPerm As New SqlClient.SqlCommand("Update listsanaddouble set SanadState=1 where SanadState=0 and idmanualsanad in " &
                                       "(select IdListSanad from(select Mandeh=(sum(Bed)-sum(Bes)),IdListSanad from ListsanadDouble inner join itemsanaddouble on ListsanadDouble.IdManualSanad=ItemSanadDouble.IdListSanad where SanadState=0 group by ItemSanadDouble.IdListSanad ) as d where d.Mandeh=0) " & w & "", PublicFunction.ConectionBank)
                ' A null picker text is sent as an empty string.
                BtnConvetTempToPerm.Parameters.AddWithValue("@D_date", If(FarsiDate1.ThisText, ""))
                BtnConvetTempToPerm.ExecuteNonQuery()
            End Using

            T.Commit()
            T.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()

            End If
            Me.Close()

        Catch ex As Exception
            ' On failure the form stays open and the error is passed to GetError.
            T.Rollback()
            T.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()

            End If

            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertTemSanadToPermanent", "Editpay")

        End Try
    End Sub

End Class
